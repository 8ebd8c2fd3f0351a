' Hosts an icon layer window and animates its view between node graphs: zooming into the graph a
' focused link points to, returning through a history stack, fitting, fading, pulsing an icon and
' launching an item's program. StartEffect checks its guards, finishes any running effect,
' snapshots opacity, item zoom and progress, then sets per-effect targets and a step count before
' starting EffectTimer. Each tick moves the layer's values toward those targets. When the steps
' run out, FinishEffect snaps the end state, may switch the current graph or chain another effect,
' restores the snapshot and calls OnEffectCompleted. The form itself paints a backdrop tinted by
' EffectProgress inside rounded paths built by UpdateClipRegions, and the shared App settings must
' be set and Initialize called before effects or wheel zoom are used.
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Threading

Public Class MainFormBase

#Region "Members"

    ''' <summary>
    ''' StartEffect sets IconLayer.FadeAlpha to the negative of this span, so every effect that
    ''' actually starts begins the layer's fade at -150.
    ''' </summary>
    Protected Const TransitionSpan As Integer = 150

    ''' <summary>
    ''' Shared by every instance. LoadBackdrop, OnPaint, OnMouseWheel and StartEffect all read it,
    ''' so it must be assigned before any of them runs.
    ''' </summary>
    Public Shared App As AppSettings

    ''' <summary>
    ''' Holds the running effect's kind, targets, step counters and the snapshot restored at the
    ''' end. CurrentZoom set to None means no effect is running. It is created in Initialize and
    ''' cleared in OnFormClosed.
    ''' </summary>
    Public CurrentEffect As DisplaySettings

    Public AnchorPoint As Point

    ''' <summary>
    ''' Owned by the form: LoadBackdrop disposes the previous bitmap before making a new one sized
    ''' to the form.
    ''' </summary>
    Public Backdrop As Bitmap

    ''' <summary>
    ''' Rounded outlines of the whole form and of a 1-pixel inset, rebuilt by UpdateClipRegions.
    ''' OnPaint fills the outer one with the tint and strokes the inner one as a border, so both
    ''' must exist before a backdrop is painted.
    ''' </summary>
    Public OuterPath As GraphicsPath
    Public InnerPath As GraphicsPath

    ''' <summary>
    ''' ConfigTipRequested is raised with QueuedLink when a BigToSmall effect finishes.
    ''' EffectFinished is raised only through RaiseEffectFinished.
    ''' </summary>
    Public Event ConfigTipRequested As ConfigTipHandler
    Public Event EffectFinished As EffectFinishedHandler

    Private _sceneNodes As Dictionary(Of String, NodeGraph)

    ''' <summary>
    ''' Label whose location picks the target node for FocusShortcut and ReturnFocus. Setting it
    ''' through ViewAnchor also hands it to the icon layer.
    ''' </summary>
    Private _viewAnchor As ShortcutLabel

    ''' <summary>
    ''' Link captured as the current focus when an effect starts; JumpToFocus replaces it with the
    ''' first focusable link. FinishEffect reads it to know what to launch or which graph to enter.
    ''' </summary>
    Protected _pendingLink As DiagramElement

    ''' <summary>
    ''' Graphs left behind by ZoomIn and ZoomInFit, newest on top. ZoomOut and ReturnStep pop from
    ''' it, and the return chain keeps stepping until it is empty.
    ''' </summary>
    Public NodeHistory As Stack(Of NodeGraph)

    ''' <summary>
    ''' Declared WithEvents so IconLayer_MouseWheel receives the layer's wheel events. Assigning
    ''' Nothing in OnFormClosed detaches that handler.
    ''' </summary>
    Public WithEvents IconLayer As IconLayerForm

    Private _effectProgress As Double

    ''' <summary>
    ''' When set, the next BigToSmall finish raises ConfigTipRequested with it once and then clears
    ''' it.
    ''' </summary>
    Public QueuedLink As DiagramElement

    ''' <summary>
    ''' Cursor position put back after a launch when App.MouseRestore is on.
    ''' </summary>
    Protected SavedCursor As Point

    Public Delegate Sub ConfigTipHandler(ByVal GotoConfigTip As DiagramElement)
    Public Delegate Sub EffectFinishedHandler()

#End Region 'Members

#Region "Implementations"

    Public Property SceneNodes() As Dictionary(Of String, NodeGraph)
        Get
            Return _sceneNodes
        End Get
        Set(ByVal value As Dictionary(Of String, NodeGraph))
            _sceneNodes = value
        End Set
    End Property

    ''' <summary>
    ''' Derived classes raise EffectFinished through this, since a Visual Basic event can only be
    ''' raised from the class that declares it.
    ''' </summary>
    Protected Sub RaiseEffectFinished()

        RaiseEvent EffectFinished()

    End Sub

#End Region

    ''' <summary>
    ''' Must run after a size change and before painting: it rebuilds the backdrop at the new size
    ''' and both outline paths with a corner radius of 15.
    ''' </summary>
    Public Overridable Sub UpdateClipRegions()

        LoadBackdrop()

        OuterPath = GraphicsUtil.CreateRoundedRectPath(New Rectangle(0, 0, Me.Width, Me.Height), 15)
        InnerPath = GraphicsUtil.CreateRoundedRectPath(New Rectangle(1, 1, Me.Width - 2, Me.Height - 2), 15)

    End Sub

    Public Sub LoadBackdrop()

        ' An empty file name leaves Backdrop as Nothing, and OnPaint then skips the backdrop. The
        ' previous backdrop is released first.
        If Me.Backdrop IsNot Nothing Then Me.Backdrop.Dispose() : Me.Backdrop = Nothing
        If App.PictureFileName <> "" Then

            ' The picture is resized to the current form size so that drawing it at 0,0 covers the
            ' whole form. The file is released as soon as the copy is made.
            Using picture As New Bitmap(App.PictureFileName)
                Me.Backdrop = New Bitmap(picture, Me.Width, Me.Height)
            End Using

        Else

            Me.Backdrop = Nothing

        End If

    End Sub

    Public Property IsIconActive() As Boolean
        Get
            ' Returns False when IconLayer is Nothing, for example after the form has closed. The
            ' setter has no such check and needs Initialize to have run.
            Return (Not IconLayer Is Nothing) AndAlso IconLayer.ShowMiniMap
        End Get
        Set(ByVal value As Boolean)
            IconLayer.ShowMiniMap = value
        End Set
    End Property

    ''' <summary>
    ''' Derived classes may override it. OnPaint uses it for the tint alpha and to decide whether
    ''' the backdrop is drawn, and StartEffect and FinishEffect save and restore it around each
    ''' effect.
    ''' </summary>
    Public Overridable Property EffectProgress() As Double
        Get
            Return _effectProgress
        End Get
        Set(ByVal value As Double)
            _effectProgress = value
        End Set
    End Property

    Public Property ViewAnchor() As ShortcutLabel
        Get
            Return _viewAnchor
        End Get
        Set(ByVal value As ShortcutLabel)
            _viewAnchor = value
            ' IconLayer must already exist, so this setter also needs Initialize to have run.
            IconLayer.CloseItemInfo = value
        End Set
    End Property

    Protected Overrides Sub OnFormClosed(ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' The layer is disposed together with this form. Clearing the reference also makes
        ' IsIconActive return False from then on.
        If Not IconLayer Is Nothing Then
            IconLayer.Dispose()
            IconLayer = Nothing
        End If
        CurrentEffect = Nothing
        MyBase.OnFormClosed(e)
    End Sub

    Public Sub New()

        InitializeComponent()
        ' Turns on standard Click and DoubleClick handling for the form.
        Me.SetStyle(ControlStyles.StandardClick Or ControlStyles.StandardDoubleClick, True)

    End Sub

    ''' <summary>
    ''' Creates the icon layer and the effect state. Nearly every member reads IconLayer or
    ''' CurrentEffect, so this must be called after construction and before effects, wheel zoom or
    ''' setting ViewAnchor.
    ''' </summary>
    Public Sub Initialize()

        IconLayer = New IconLayerForm()
        CurrentEffect = New DisplaySettings()

    End Sub

    ''' <summary>
    ''' Measures against the layer's current graph and its active view state.
    ''' </summary>
    Private Function GetAnchorPoint() As Point
        Return GetAnchorPoint(IconLayer.CurrentItem, IconLayer.ActiveViewState)
    End Function

    ''' <summary>
    ''' Returns the pan position used as the TargetPanX and TargetPanY, which FinishEffect copies
    ''' into PanX and PanY.
    ''' </summary>
    Private Function GetAnchorPoint(ByVal graph As NodeGraph, ByVal partitioner As GridPartitioner) As Point
        Dim cellHeight As Double
        Dim cellWidth As Double = graph.GetCellWidth()
        cellHeight = graph.GetCellHeight()
        Return DiagramElement.ComputeAnchorPoint(cellHeight, cellWidth, graph.Scale, NodeGraph.AnchorX, NodeGraph.AnchorY, graph.OffsetX, graph.OffsetY, graph.Zoom, IconLayer.Width, IconLayer.Height, partitioner.Bounds.X, partitioner.Bounds.Y, New Size(partitioner.Bounds.Width, partitioner.Bounds.Height))
    End Function

    Private Function GetFitZoom() As Double
        Return GetFitZoom(IconLayer.CurrentItem, IconLayer.ActiveViewState)
    End Function

    ''' <summary>
    ''' Feeds the layer's pan and view size, with the graph's offsets, zoom and scale, to
    ''' ComputeNextValue for nextX and nextY. It measures the graph's bounds with those values and
    ''' returns 1.5 times the larger ratio of bounds to form size.
    ''' </summary>
    Private Function GetFitZoom(ByVal graph As NodeGraph, ByVal partitioner As GridPartitioner) As Double
        Dim cellHeight, cellWidth As Double
        Dim nextX As Double = GraphicsUtil.ComputeNextValue(IconLayer.PanX, IconLayer.ViewWidth, graph.OffsetX, graph.Zoom, graph.Scale, App.PerspectivePower)
        Dim nextY As Double = GraphicsUtil.ComputeNextValue(IconLayer.PanY, IconLayer.ViewHeight, graph.OffsetY, graph.Zoom, graph.Scale, App.PerspectivePower)
        cellWidth = graph.GetCellWidth()
        cellHeight = graph.GetCellHeight()
        Dim bounds As Rectangle
        bounds = DiagramElement.ComputeBounds(nextX, nextY, cellHeight, cellWidth, 1, IconLayer.PanX, IconLayer.PanY, NodeGraph.AnchorX, NodeGraph.AnchorY, graph.OffsetX, graph.OffsetY, graph.Zoom, partitioner.Bounds.X, partitioner.Bounds.Y, New Size(partitioner.Bounds.Width, partitioner.Bounds.Height))
        ' Example: bounds of 600 by 300 on a 400 by 400 form give ratios 1.5 and 0.75, so the
        ' width ratio wins and the result is 2.25.
        If bounds.Width / Me.Width > bounds.Height / Me.Height Then
            Return bounds.Width / Me.Width * 1.5
        End If
        Return bounds.Height / Me.Height * 1.5
    End Function

    ''' <summary>
    ''' Wheel turns over the icon layer are handled as if they were over this form.
    ''' </summary>
    Private Sub IconLayer_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles IconLayer.MouseWheel
        OnMouseWheel(e)
    End Sub

    ''' <summary>
    ''' Wheel input is ignored while the form is hidden, while an effect runs, when no form of the
    ''' application is active, or when one event carries more than a single notch (Delta beyond 120
    ''' either way).
    ''' </summary>
    Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
        MyBase.OnMouseWheel(e)
        If Not Me.Visible Then
            Return
        End If
        If EffectTimer.Enabled Then
            Return
        End If
        If Form.ActiveForm Is Nothing Then
            Return
        End If
        If Math.Abs(e.Delta) > 120 Then
            Return
        End If
        Dim oldScale As Double
        ' The scale changes by MouseWheelZoomRate of itself per notch, in the direction of the
        ' sign of Delta times CInt(MouseInvertWheel). Example: scale 2, rate 0.1, Delta 120 and a
        ' factor of -1 give 2 + 0.2 = 2.2. A factor of 0 leaves the scale unchanged.
        Dim newScale As Double = IconLayer.CurrentItem.Scale - App.MouseWheelZoomRate * Math.Sign(e.Delta) * IconLayer.CurrentItem.Scale * CInt(App.MouseInvertWheel)
        oldScale = IconLayer.CurrentItem.Scale
        ' At or below 0.01, a further shrinking step is dropped and any other step is clamped to
        ' 0.01. Above six times LayerSpanZ, a further growing step is dropped and a shrinking one
        ' keeps its computed value.
        Select Case newScale
            Case Is <= 0.01
                If Math.Sign(e.Delta) * CInt(App.MouseInvertWheel) = 1 Then
                    Return
                End If
                newScale = 0.01
            Case Is > App.LayerSpanZ * 6.0
                If Math.Sign(e.Delta) * CInt(App.MouseInvertWheel) = -1 Then
                    Return
                End If
        End Select
        IconLayer.CurrentItem.Scale = newScale
        ' Derived classes hear only real changes, as new minus old: 0.2 in the example above.
        If oldScale <> newScale Then
            OnZoomChanged(newScale - oldScale)
        End If
        IconLayer.Invalidate()
    End Sub

    ''' <summary>
    ''' Hook for derived classes; empty here.
    ''' </summary>
    Public Overridable Sub OnZoomChanged(ByVal delta As Double)

    End Sub

    ''' <summary>
    ''' Starts one effect. Each tick moves values by the remaining distance divided by (StepCount -
    ''' StepsTaken), and StepsTaken grows by AnimationEffectSpeedRate. Example: StepCount 4 and
    ''' rate 1 give the divisors 4, 3, 2, 1, so a value goes 0, 0.25, 0.5, 0.75, 1.
    ''' </summary>
    Protected Sub StartEffect(ByVal effect As DisplaySettings.ZoomLevel)
        Dim emptyBounds As Rectangle
        Dim target As DiagramElement
        Dim position As Point
        Dim link As DiagramElement
        Dim partitioner As GridPartitioner
        Dim previousRoot As DiagramElement

        ' BigToSmall cannot interrupt the return chain (JumpToFocusAndReturn, ReturnStep,
        ' ReturnFocus), and none of those can interrupt a running BigToSmall. In both cases the
        ' request is simply dropped.
        If effect = DisplaySettings.ZoomLevel.BigToSmall Then
            Select Case CurrentEffect.CurrentZoom
                Case DisplaySettings.ZoomLevel.JumpToFocusAndReturn, DisplaySettings.ZoomLevel.ReturnStep, DisplaySettings.ZoomLevel.ReturnFocus
                    Return
            End Select
        End If
        If CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.BigToSmall Then
            Select Case effect
                Case DisplaySettings.ZoomLevel.JumpToFocusAndReturn, DisplaySettings.ZoomLevel.ReturnStep, DisplaySettings.ZoomLevel.ReturnFocus
                    Return
            End Select
        End If

        ' Any other running effect is snapped to its end state first, so the new one starts from
        ' final values rather than mid-flight ones.
        If CurrentEffect.CurrentZoom <> DisplaySettings.ZoomLevel.None Then
            FinishEffect()
        End If

        If Not CanStartEffect(effect) Then
            Return
        End If

        ' FocusShortcut is dropped when no node lies under the ViewAnchor location, and it needs
        ' ViewAnchor to be set.
        If effect = DisplaySettings.ZoomLevel.FocusShortcut AndAlso IconLayer.CurrentItem IsNot Nothing AndAlso Not IconLayer.CurrentItem.HasNodeAt(ViewAnchor.Location.X, ViewAnchor.Location.Y) Then
            Return
        End If

        _pendingLink = IconLayer.CurrentItem.Focus
        ' The snapshot is taken before any case runs. The shared reset in FinishEffect puts
        ' opacity, item zoom and progress back from it, so tick changes to these last only while
        ' the effect runs. The exception is a case that overwrites the snapshot, as SmallToBig and
        ' BigToSmall do with SavedOpacity.
        CurrentEffect.SavedProgress = EffectProgress
        CurrentEffect.SavedOpacity = IconLayer.Opacity
        CurrentEffect.SavedZoom = IconLayer.CurrentItem.Zoom
        CurrentEffect.StepsTaken = 0
        CurrentEffect.CurrentZoom = effect
        ' A default, empty rectangle, so the tick skips its selection-rectangle step for every
        ' effect except SelectionZoom, which sets real bounds.
        CurrentEffect.Bounds = emptyBounds

        ' Every effect except Idle, JumpToFocus and JumpToFocusAndReturn records the configured
        ' fog density.
        Select Case effect
            Case DisplaySettings.ZoomLevel.Idle, DisplaySettings.ZoomLevel.JumpToFocus
            Case Else
                If effect <> DisplaySettings.ZoomLevel.JumpToFocusAndReturn Then
                    CurrentEffect.FogDensity = App.FogDensity
                End If
        End Select

        Select Case effect
            ' Launch keeps pan and scale, fades progress to 0 and grows the item zoom by 0.8 over
            ' 3 steps. The zoom returns to SavedZoom at the end, after the item has been started.
            Case DisplaySettings.ZoomLevel.Launch
                CurrentEffect.TargetPanX = IconLayer.PanX
                CurrentEffect.TargetPanY = IconLayer.PanY
                CurrentEffect.TargetProgress = 0
                CurrentEffect.TargetZoom = CSng(CurrentEffect.SavedZoom + 0.8)
                CurrentEffect.TargetOpacity = 1
                CurrentEffect.TargetScale = IconLayer.CurrentItem.Scale
                CurrentEffect.TargetFadeFactor = App.FogDensity
                CurrentEffect.StepCount = 3
                ' Assigning through the Overridable property runs the setter, including any
                ' override, with the current value.
                EffectProgress = EffectProgress

            Case DisplaySettings.ZoomLevel.ZoomIn
                ' Aims the pan at the node the focused link points to inside its end graph, while
                ' the scale heads to -(LayerSpanZ - InitialZ). FinishEffect then switches to that
                ' graph.
                link = IconLayer.CurrentItem.Focus
                target = link.EndPort.NodeAt(link.OffsetX, link.OffsetY)
                position = link.EndPort.GetNodePosition(target)
                CurrentEffect.TargetPanX = position.X
                CurrentEffect.TargetPanY = position.Y
                CurrentEffect.TargetProgress = EffectProgress
                CurrentEffect.TargetZoom = CurrentEffect.SavedZoom
                CurrentEffect.TargetOpacity = 1
                CurrentEffect.TargetScale = -(App.LayerSpanZ - App.InitialZ)
                CurrentEffect.TargetFadeFactor = App.FogDensity
                CurrentEffect.StepCount = 7

            Case DisplaySettings.ZoomLevel.ZoomInFit
                link = IconLayer.CurrentItem.Focus
                ' Fit zoom and anchor are measured on the end graph with a partitioner built for
                ' it, but with the layer's current pan and view size.
                partitioner = New GridPartitioner(link.EndPort)
                CurrentEffect.TargetScale = -(App.LayerSpanZ - GetFitZoom(link.EndPort, partitioner))
                position = GetAnchorPoint(link.EndPort, partitioner)
                CurrentEffect.TargetPanX = position.X
                CurrentEffect.TargetPanY = position.Y
                CurrentEffect.TargetProgress = EffectProgress
                CurrentEffect.TargetZoom = CurrentEffect.SavedZoom
                CurrentEffect.TargetOpacity = 1
                CurrentEffect.TargetFadeFactor = App.FogDensity
                CurrentEffect.StepCount = 7
                partitioner = Nothing

            Case DisplaySettings.ZoomLevel.ZoomOut, DisplaySettings.ZoomLevel.ReturnStep
                ' With nothing to return to, no effect starts, so none is left set as running.
                If NodeHistory.Count = 0 Then
                    CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.None
                    Return
                End If
                ' The popped graph becomes current at once, starting at the same deep scale ZoomIn
                ' aims for, then moves toward InitialZ. Meanwhile the pan heads to the link that
                ' led into the graph being left, which FinishEffect of ZoomIn stored as its Root.
                previousRoot = IconLayer.CurrentItem.Root
                IconLayer.CurrentItem = NodeHistory.Pop()
                IconLayer.CurrentItem.Scale = -(App.LayerSpanZ - App.InitialZ)
                CurrentEffect.TargetProgress = EffectProgress
                CurrentEffect.TargetZoom = CurrentEffect.SavedZoom
                CurrentEffect.TargetOpacity = 1
                CurrentEffect.TargetScale = App.InitialZ
                position = IconLayer.CurrentItem.GetNodePosition(previousRoot)
                CurrentEffect.TargetPanX = position.X
                CurrentEffect.TargetPanY = position.Y
                CurrentEffect.TargetFadeFactor = App.FogDensity
                If effect = DisplaySettings.ZoomLevel.ZoomOut Then
                    CurrentEffect.StepCount = 7
                Else
                    ' Each chained step shortens by 0.5 while ReturnStepCount is above 3. Starting from 6,
                    ' the step counts run 6, 5.5, 5, 4.5, 4, 3.5, then stay at 3.
                    CurrentEffect.StepCount = CurrentEffect.ReturnStepCount
                    If CurrentEffect.ReturnStepCount > 3 Then
                        CurrentEffect.ReturnStepCount -= 0.5
                    End If
                End If

            Case DisplaySettings.ZoomLevel.ZoomFit
                ' ZoomFit stays on the current graph: its scale jumps to the deep value and then
                ' moves to the fit zoom, while the pan heads to the anchor point.
                previousRoot = IconLayer.CurrentItem.Root
                IconLayer.CurrentItem.Scale = -(App.LayerSpanZ - App.InitialZ)
                CurrentEffect.TargetProgress = EffectProgress
                CurrentEffect.TargetZoom = CurrentEffect.SavedZoom
                CurrentEffect.TargetOpacity = 1
                CurrentEffect.TargetScale = GetFitZoom()
                position = GetAnchorPoint()
                CurrentEffect.TargetPanX = position.X
                CurrentEffect.TargetPanY = position.Y
                CurrentEffect.TargetFadeFactor = App.FogDensity
                CurrentEffect.StepCount = 7

            Case DisplaySettings.ZoomLevel.SmallToBig
                ErrorLogger.LogError("Debug,StartEffect,PopupLauncher:ZAxis=" & App.InitialZ & ":" & IconLayer.Visible)
                ' Progress grows from 0, set below, to BackgroundOpacity over 4 steps, and the
                ' item zoom moves to 1.
                CurrentEffect.TargetProgress = App.BackgroundOpacity
                CurrentEffect.TargetZoom = 1
                CurrentEffect.TargetOpacity = 1
                CurrentEffect.TargetScale = App.InitialZ
                CurrentEffect.TargetPanX = IconLayer.PanX
                CurrentEffect.TargetPanY = IconLayer.PanY
                CurrentEffect.TargetFadeFactor = App.FogDensity
                CurrentEffect.StepCount = 4
                ' The scale starts at 10 and settles at InitialZ. SavedOpacity = 1 makes
                ' FinishEffect restore full opacity.
                IconLayer.CurrentItem.Scale = 10
                CurrentEffect.SavedOpacity = 1
                ' The background is hidden for the effect and restored from SavedShowBackground
                ' in FinishEffect.
                CurrentEffect.SavedShowBackground = IconLayerForm.ShowBackground
                IconLayerForm.ShowBackground = False
                EffectProgress = 0

            Case DisplaySettings.ZoomLevel.BigToSmall
                ' The reverse of SmallToBig: progress goes to 0 and the scale out to 10 over 6
                ' steps, with the background hidden. FinishEffect restores the background, calls
                ' OnEffectStarting and raises any queued config tip.
                CurrentEffect.TargetProgress = 0
                CurrentEffect.TargetZoom = 1
                CurrentEffect.TargetOpacity = 1
                CurrentEffect.TargetScale = 10
                CurrentEffect.TargetPanX = IconLayer.PanX
                CurrentEffect.TargetPanY = IconLayer.PanY
                CurrentEffect.TargetFadeFactor = App.FogDensity
                CurrentEffect.StepCount = 6
                CurrentEffect.SavedOpacity = 1
                CurrentEffect.SavedShowBackground = IconLayerForm.ShowBackground
                IconLayerForm.ShowBackground = False

            Case DisplaySettings.ZoomLevel.PatternShow, DisplaySettings.ZoomLevel.PatternHide
                ' Only the custom pattern's scale has a real target here. PatternShow alone saves
                ' and turns on the background, and PatternHide restores whatever
                ' SavedShowBackground holds when it finishes.
                CurrentEffect.TargetProgress = EffectProgress
                CurrentEffect.TargetZoom = 1
                CurrentEffect.TargetOpacity = 1
                CurrentEffect.TargetScale = IconLayer.CurrentItem.Scale
                CurrentEffect.TargetPanX = IconLayer.PanX
                CurrentEffect.TargetPanY = IconLayer.PanY
                CurrentEffect.TargetPatternScale = IconLayer.CustomPatternItem.Scale
                CurrentEffect.TargetFadeFactor = App.FogDensity
                CurrentEffect.StepCount = 8
                If effect = DisplaySettings.ZoomLevel.PatternShow Then
                    CurrentEffect.SavedShowBackground = IconLayerForm.ShowBackground
                    IconLayerForm.ShowBackground = True
                End If

            Case DisplaySettings.ZoomLevel.FadeReset
                ' Moves FadeFactor from its current value to 300 over 15 steps while everything
                ' else holds; FinishEffect then sets exactly 300.
                CurrentEffect.TargetProgress = EffectProgress
                CurrentEffect.TargetZoom = 1
                CurrentEffect.TargetOpacity = 1
                CurrentEffect.TargetScale = IconLayer.CurrentItem.Scale
                CurrentEffect.TargetPanX = IconLayer.PanX
                CurrentEffect.TargetPanY = IconLayer.PanY
                CurrentEffect.TargetFadeFactor = 300
                CurrentEffect.StepCount = 15

            Case DisplaySettings.ZoomLevel.Idle
                ' Idle targets the current progress, pan and scale and records no fog density. It
                ' therefore mostly holds the view for 15 steps while FadeFactor moves toward
                ' App.FogDensity.
                CurrentEffect.TargetProgress = EffectProgress
                CurrentEffect.TargetZoom = 1
                CurrentEffect.TargetOpacity = 1
                CurrentEffect.TargetScale = IconLayer.CurrentItem.Scale
                CurrentEffect.TargetPanX = IconLayer.PanX
                CurrentEffect.TargetPanY = IconLayer.PanY
                CurrentEffect.TargetFadeFactor = App.FogDensity
                CurrentEffect.StepCount = 15

            Case DisplaySettings.ZoomLevel.IconPulse
                ' Every target equals the current value, and the tick for IconPulse only sets the
                ' icon scale from ZoomFactors, which FinishEffect resets to 1.
                CurrentEffect.TargetProgress = EffectProgress
                CurrentEffect.TargetZoom = IconLayer.CurrentItem.Zoom
                CurrentEffect.TargetOpacity = IconLayer.Opacity
                CurrentEffect.TargetScale = IconLayer.CurrentItem.Scale
                CurrentEffect.TargetPanX = IconLayer.PanX
                CurrentEffect.TargetPanY = IconLayer.PanY
                CurrentEffect.TargetFadeFactor = App.FogDensity
                CurrentEffect.StepCount = 10
                ' The focus must be an IconItem, otherwise DirectCast throws. ZoomFactors needs an
                ' entry for CInt of every StepsTaken below StepCount, for example 0 to 9 at rate 1.
                CurrentEffect.SelectedCommand = DirectCast(IconLayer.CurrentItem.Focus, IconItem)
                CurrentEffect.SelectedCommand.IconScale = CurrentEffect.ZoomFactors(CInt(CurrentEffect.StepsTaken))

            Case DisplaySettings.ZoomLevel.FitView
                ' Keeps the item zoom and opacity and animates scale and pan to the fit values for
                ' the current graph over 4 steps. FinishEffect snaps all three.
                CurrentEffect.TargetProgress = EffectProgress
                CurrentEffect.TargetZoom = IconLayer.CurrentItem.Zoom
                CurrentEffect.TargetOpacity = IconLayer.Opacity
                CurrentEffect.TargetScale = GetFitZoom()
                position = GetAnchorPoint()
                CurrentEffect.TargetPanX = position.X
                CurrentEffect.TargetPanY = position.Y
                CurrentEffect.TargetFadeFactor = App.FogDensity
                CurrentEffect.StepCount = 4

            Case DisplaySettings.ZoomLevel.FocusShortcut, DisplaySettings.ZoomLevel.ReturnFocus
                ' Pans to the node under the ViewAnchor location over 10 steps. Nothing snaps the
                ' pan at the end, so at rate 1, with the pan halved each tick, about 1/1024 of the
                ' distance is left.
                CurrentEffect.TargetProgress = EffectProgress
                CurrentEffect.TargetZoom = IconLayer.CurrentItem.Zoom
                CurrentEffect.TargetOpacity = IconLayer.Opacity
                CurrentEffect.TargetScale = IconLayer.CurrentItem.Scale
                position = IconLayer.CurrentItem.GetNodePosition(IconLayer.CurrentItem.NodeAt(ViewAnchor.Location.X, ViewAnchor.Location.Y))
                CurrentEffect.TargetPanX = position.X
                CurrentEffect.TargetPanY = position.Y
                CurrentEffect.TargetFadeFactor = App.FogDensity
                CurrentEffect.StepCount = 10

            Case DisplaySettings.ZoomLevel.SelectionZoom
                ' The selection rectangle starts as the whole layer and shrinks toward the focused
                ' label's bounds. FinishEffect clears it to an empty rectangle.
                CurrentEffect.Bounds = IconLayer.CurrentItem.Focus.Label.Bounds
                CurrentEffect.TargetProgress = EffectProgress
                CurrentEffect.TargetZoom = IconLayer.CurrentItem.Zoom
                CurrentEffect.TargetOpacity = IconLayer.Opacity
                CurrentEffect.TargetScale = IconLayer.CurrentItem.Scale
                CurrentEffect.TargetPanX = IconLayer.PanX
                CurrentEffect.TargetPanY = IconLayer.PanY
                CurrentEffect.TargetFadeFactor = App.FogDensity
                CurrentEffect.StepCount = 7
                IconLayer.SelectionRect = New Rectangle(0, 0, IconLayer.Width, IconLayer.Height)

            Case DisplaySettings.ZoomLevel.StepUp
                ' Moves up to the graph holding the current root link's start port, without
                ' touching NodeHistory. It starts at -(LayerSpanZ / 3 - InitialZ) and ends at
                ' InitialZ, pointed at the link it came through, while FadeFactor heads to 500.
                previousRoot = IconLayer.CurrentItem.Root
                IconLayer.CurrentItem = IconLayer.CurrentItem.Root.StartPort
                IconLayer.CurrentItem.Scale = -(App.LayerSpanZ / 3 - App.InitialZ)
                CurrentEffect.TargetProgress = EffectProgress
                CurrentEffect.TargetZoom = CurrentEffect.SavedZoom
                CurrentEffect.TargetOpacity = 1
                CurrentEffect.TargetScale = App.InitialZ
                position = IconLayer.CurrentItem.GetNodePosition(previousRoot)
                CurrentEffect.TargetPanX = position.X
                CurrentEffect.TargetPanY = position.Y
                CurrentEffect.TargetFadeFactor = 500
                CurrentEffect.StepCount = 5

            Case DisplaySettings.ZoomLevel.JumpToFocus, DisplaySettings.ZoomLevel.JumpToFocusAndReturn
                ' Jumps to the first focusable link of the current graph, replacing the focus
                ' captured above. The target node's Parent is cleared here and again in
                ' FinishEffect. NodeHistory is not pushed, so the return chain of
                ' JumpToFocusAndReturn unwinds only what was already on it.
                link = ContextMenuBuilder.FindFirstFocusable(IconLayer.CurrentItem)
                _pendingLink = link
                target = link.EndPort.NodeAt(link.OffsetX, link.OffsetY)
                target.Parent = Nothing
                position = link.EndPort.GetNodePosition(target)
                CurrentEffect.TargetPanX = position.X
                CurrentEffect.TargetPanY = position.Y
                CurrentEffect.TargetProgress = EffectProgress
                CurrentEffect.TargetZoom = CurrentEffect.SavedZoom
                CurrentEffect.TargetOpacity = 1
                CurrentEffect.TargetScale = -(App.LayerSpanZ / 3 - App.InitialZ)
                CurrentEffect.TargetFadeFactor = App.FogDensity
                CurrentEffect.StepCount = 5
        End Select

        ' Only effects that got past every guard reach this point and start the timer. The caption
        ' timer is stopped while the effect runs.
        IconLayer.FadeAlpha = -TransitionSpan
        IconLayer.CaptionTimer.Stop()
        EffectTimer.Start()
    End Sub

    ''' <summary>
    ''' ZoomIn and ZoomInFit need a focus that is a GradientShape or IconItem with an end graph to
    ''' enter. Every other effect passes.
    ''' </summary>
    Private Function CanStartEffect(ByVal effect As DisplaySettings.ZoomLevel) As Boolean
        Select Case effect
            Case DisplaySettings.ZoomLevel.ZoomIn, DisplaySettings.ZoomLevel.ZoomInFit
                If TypeOf IconLayer.CurrentItem.Focus Is GradientShape OrElse TypeOf IconLayer.CurrentItem.Focus Is IconItem Then
                    If IconLayer.CurrentItem.Focus.EndPort IsNot Nothing Then
                        Return True
                    End If
                End If
                Return False
            Case Else
                Return True
        End Select
    End Function

    ''' <summary>
    ''' At tick start StepsTaken is always below StepCount, because reaching StepCount finishes the
    ''' effect. Every divisor below is therefore positive.
    ''' </summary>
    Private Sub EffectTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles EffectTimer.Tick

        ' The icon layer is made visible, and the form activated, on the first SmallToBig tick, so
        ' the layer appears only once the effect is running.
        If CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.SmallToBig Then

            If Not IconLayer.Visible Then

                IconLayer.Visible = True

                Me.Activate()
                ErrorLogger.LogError("Debug,EffectTimer_Tick_Activate:ZAxis=" & IconLayer.CurrentItem.Scale & ":" & IconLayer.Visible)

            End If
            ErrorLogger.LogError("Debug,EffectTimer_Tick:ZAxis=" & IconLayer.CurrentItem.Scale & ":" & IconLayer.Visible)

        End If
        Dim zoomRegion As Rectangle

        Select Case CurrentEffect.CurrentZoom
            ' IconPulse changes nothing but the icon scale, picked by StepsTaken rounded with
            ' CInt.
            Case DisplaySettings.ZoomLevel.IconPulse
                CurrentEffect.SelectedCommand.IconScale = CurrentEffect.ZoomFactors(CInt(CurrentEffect.StepsTaken))
            ' ReturnStep moves opacity, pan and scale in equal steps and leaves progress and item
            ' zoom alone.
            Case DisplaySettings.ZoomLevel.ReturnStep
                IconLayer.Opacity = IconLayer.Opacity + _
                                    (CurrentEffect.TargetOpacity - IconLayer.Opacity) / _
                                    (CurrentEffect.StepCount - CurrentEffect.StepsTaken)
                IconLayer.PanX = IconLayer.PanX + (CurrentEffect.TargetPanX - IconLayer.PanX) / (CurrentEffect.StepCount - CurrentEffect.StepsTaken)
                IconLayer.PanY = IconLayer.PanY + (CurrentEffect.TargetPanY - IconLayer.PanY) / (CurrentEffect.StepCount - CurrentEffect.StepsTaken)
                IconLayer.CurrentItem.Scale = IconLayer.CurrentItem.Scale + (CurrentEffect.TargetScale - IconLayer.CurrentItem.Scale) / (CurrentEffect.StepCount - CurrentEffect.StepsTaken)
            Case Else
                EffectProgress = EffectProgress + (CurrentEffect.TargetProgress - EffectProgress) / (CurrentEffect.StepCount - CurrentEffect.StepsTaken)
                IconLayer.CurrentItem.Zoom = IconLayer.CurrentItem.Zoom + (CurrentEffect.TargetZoom - IconLayer.CurrentItem.Zoom) / (CurrentEffect.StepCount - CurrentEffect.StepsTaken)
                IconLayer.Opacity = IconLayer.Opacity + (CurrentEffect.TargetOpacity - IconLayer.Opacity) / (CurrentEffect.StepCount - CurrentEffect.StepsTaken)
                IconLayer.CustomPatternScale = IconLayer.CustomPatternScale + (CurrentEffect.TargetPatternScale - IconLayer.CustomPatternScale) / (CurrentEffect.StepCount - CurrentEffect.StepsTaken)
                IconLayerForm.FadeFactor += (CurrentEffect.TargetFadeFactor - IconLayerForm.FadeFactor) / (CurrentEffect.StepCount - CurrentEffect.StepsTaken)
                ' Pan and scale instead close half of the remaining gap on each tick, whatever the
                ' step count: 1/2, 3/4, then 7/8 of the way after three ticks. Cases that need the
                ' exact end value set it in FinishEffect.
                IconLayer.PanX = IconLayer.PanX + (CurrentEffect.TargetPanX - IconLayer.PanX) / 2
                IconLayer.PanY = IconLayer.PanY + (CurrentEffect.TargetPanY - IconLayer.PanY) / 2
                IconLayer.CurrentItem.Scale = IconLayer.CurrentItem.Scale + (CurrentEffect.TargetScale - IconLayer.CurrentItem.Scale) / 2
                ' Only SelectionZoom sets non-empty Bounds. Each edge moves in equal steps, and
                ' the Double result is rounded into the integer rectangle. Example: Left 0 heading
                ' to 70 with StepCount 7 gives 10, then 20.
                If Not CurrentEffect.Bounds.IsEmpty Then
                    zoomRegion.X = IconLayer.SelectionRect.Left + (CurrentEffect.Bounds.Left - IconLayer.SelectionRect.Left) / (CurrentEffect.StepCount - CurrentEffect.StepsTaken)
                    zoomRegion.Y = IconLayer.SelectionRect.Top + (CurrentEffect.Bounds.Top - IconLayer.SelectionRect.Top) / (CurrentEffect.StepCount - CurrentEffect.StepsTaken)
                    zoomRegion.Width = IconLayer.SelectionRect.Width + (CurrentEffect.Bounds.Width - IconLayer.SelectionRect.Width) / (CurrentEffect.StepCount - CurrentEffect.StepsTaken)
                    zoomRegion.Height = IconLayer.SelectionRect.Height + (CurrentEffect.Bounds.Height - IconLayer.SelectionRect.Height) / (CurrentEffect.StepCount - CurrentEffect.StepsTaken)
                    IconLayer.SelectionRect = zoomRegion
                End If
        End Select

        ' Example: rate 2 with StepCount 7 gives StepsTaken 0, 2, 4 and 6 at tick start and
        ' divisors 7, 5, 3 and 1. The effect finishes on the fourth tick, when StepsTaken reaches
        ' 8.
        CurrentEffect.StepsTaken += App.AnimationEffectSpeedRate

        If CurrentEffect.StepsTaken >= CurrentEffect.StepCount Then

            FinishEffect()
        End If

        ' Both windows repaint after FinishEffect as well, so the snapped end state is drawn.
        Me.Invalidate()

        IconLayer.Invalidate()

    End Sub

    ''' <summary>
    ''' Hook called with the finished effect after the snapshot has been restored; empty here.
    ''' </summary>
    Protected Overridable Sub OnEffectCompleted(ByVal effect As DisplaySettings.ZoomLevel)

    End Sub

    Protected Sub FinishEffect()
        ' The timer stops before anything else, so no tick runs while end states are applied. An
        ' effect chained from here restarts it through StartEffect.
        EffectTimer.Stop()
        Dim finishedEffect As DisplaySettings.ZoomLevel
        Dim item As IconItem
        Dim launcher As Thread
        Dim link As DiagramElement
        Dim emptyRect As Rectangle

        Select Case CurrentEffect.CurrentZoom
            Case DisplaySettings.ZoomLevel.Launch
                ' Only an IconItem can be launched; for anything else FinishEffect returns here
                ' and skips the shared reset below.
                If Not TypeOf _pendingLink Is IconItem Then
                    Return
                End If
                ' The scale is set to 5 and both windows are repainted synchronously before the
                ' process starts.
                IconLayer.CurrentItem.Scale = 5
                IconLayer.Refresh()
                Me.Refresh()
                item = DirectCast(_pendingLink, IconItem)
                OnEffectStarting()
                ' The process starts on a separate thread so Process.Start does not block the UI.
                ' Each thread gets its own item, so a second launch cannot change the first one's.
                launcher = New Thread(Sub() LaunchItem(item))
                launcher.Start()
                If App.MouseRestore Then
                    System.Windows.Forms.Cursor.Position = SavedCursor
                End If

            Case DisplaySettings.ZoomLevel.ZoomIn, DisplaySettings.ZoomLevel.ZoomInFit
                ' Commits ZoomIn. The link becomes the end graph's Root, which ZoomOut and StepUp
                ' later use to pan back to it. The old graph goes onto NodeHistory when the stack
                ' exists, and the end graph becomes current with its focus on the target node.
                IconLayer.CurrentItem.Pinned = Nothing
                link = _pendingLink
                link.EndPort.Root = link
                If NodeHistory IsNot Nothing Then
                    NodeHistory.Push(IconLayer.CurrentItem)
                End If
                IconLayer.CurrentItem = link.EndPort
                IconLayer.CurrentItem.Focus = IconLayer.CurrentItem.NodeAt(link.OffsetX, link.OffsetY)
                ' ZoomIn lands at InitialZ. ZoomInFit recomputes the fit zoom, this time against
                ' the new current graph and its active view state.
                If CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.ZoomIn Then
                    IconLayer.CurrentItem.Scale = App.InitialZ
                Else
                    IconLayer.CurrentItem.Scale = GetFitZoom()
                End If
                IconLayer.PanX = CurrentEffect.TargetPanX
                IconLayer.PanY = CurrentEffect.TargetPanY
                IconLayer.Invalidate()

            Case DisplaySettings.ZoomLevel.ZoomOut
                ' The graph was already popped in StartEffect, so only scale and pan are snapped
                ' here.
                IconLayer.CurrentItem.Scale = App.InitialZ
                IconLayer.PanX = CurrentEffect.TargetPanX
                IconLayer.PanY = CurrentEffect.TargetPanY
                IconLayer.Invalidate()

            Case DisplaySettings.ZoomLevel.ReturnStep
                IconLayer.CurrentItem.Scale = App.InitialZ
                IconLayer.PanX = CurrentEffect.TargetPanX
                IconLayer.PanY = CurrentEffect.TargetPanY
                IconLayer.Invalidate()
                ' CurrentZoom is cleared first so that StartEffect does not call FinishEffect
                ' again. Steps repeat until the history is empty, and then ReturnFocus runs; either
                ' way the new effect is left running, past the shared reset below.
                CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.None
                If NodeHistory.Count > 0 Then
                    StartEffect(DisplaySettings.ZoomLevel.ReturnStep)
                    Return
                End If
                StartEffect(DisplaySettings.ZoomLevel.ReturnFocus)
                Return

            Case DisplaySettings.ZoomLevel.ZoomFit
                ' The fit zoom is computed again here rather than taken from TargetScale.
                IconLayer.CurrentItem.Scale = GetFitZoom()
                IconLayer.PanX = CurrentEffect.TargetPanX
                IconLayer.PanY = CurrentEffect.TargetPanY
                IconLayer.Invalidate()

            Case DisplaySettings.ZoomLevel.SmallToBig
                ' The background setting saved at the start is put back, and the scale is snapped
                ' to InitialZ.
                IconLayerForm.ShowBackground = CurrentEffect.SavedShowBackground
                IconLayer.CurrentItem.Scale = App.InitialZ
                IconLayer.Invalidate()
                ErrorLogger.LogError("Debug,EndEffect:ZAxis=" & IconLayer.CurrentItem.Scale & ":" & IconLayer.Visible)

            Case DisplaySettings.ZoomLevel.BigToSmall
                IconLayerForm.ShowBackground = CurrentEffect.SavedShowBackground
                OnEffectStarting()
                ' A queued link is reported once and then cleared.
                If QueuedLink IsNot Nothing Then
                    RaiseEvent ConfigTipRequested(QueuedLink)
                    QueuedLink = Nothing
                End If

            Case DisplaySettings.ZoomLevel.PatternShow
                ' The pattern item keeps the target scale, while PatternHide instead switches the
                ' custom pattern off.
                IconLayer.CustomPatternItem.Scale = CurrentEffect.TargetPatternScale

            Case DisplaySettings.ZoomLevel.PatternHide
                IconLayer.UseCustomPattern = False
                IconLayerForm.ShowBackground = CurrentEffect.SavedShowBackground

            Case DisplaySettings.ZoomLevel.FadeReset
                IconLayerForm.FadeFactor = CurrentEffect.TargetFadeFactor

            Case DisplaySettings.ZoomLevel.IconPulse
                ' The icon returns to normal size and the reference is dropped.
                CurrentEffect.SelectedCommand.IconScale = 1
                CurrentEffect.SelectedCommand = Nothing

            Case DisplaySettings.ZoomLevel.FitView
                IconLayer.PanX = CurrentEffect.TargetPanX
                IconLayer.PanY = CurrentEffect.TargetPanY
                IconLayer.CurrentItem.Scale = CurrentEffect.TargetScale
                IconLayer.Invalidate()

            Case DisplaySettings.ZoomLevel.SelectionZoom
                IconLayer.SelectionRect = emptyRect

            Case DisplaySettings.ZoomLevel.StepUp
                IconLayer.CurrentItem.Scale = App.InitialZ
                IconLayer.PanX = CurrentEffect.TargetPanX
                IconLayer.PanY = CurrentEffect.TargetPanY
                ' FadeFactor is set to exactly 500, the value the ticks were approaching.
                IconLayerForm.FadeFactor = 500
                IconLayer.Invalidate()

            Case DisplaySettings.ZoomLevel.JumpToFocus, DisplaySettings.ZoomLevel.JumpToFocusAndReturn
                ' Commits the jump like ZoomIn, but without pushing NodeHistory or setting Root.
                IconLayer.CurrentItem.Pinned = Nothing
                link = _pendingLink
                IconLayer.CurrentItem = link.EndPort
                IconLayer.CurrentItem.Focus = IconLayer.CurrentItem.NodeAt(link.OffsetX, link.OffsetY)
                IconLayer.CurrentItem.Focus.Parent = Nothing
                IconLayer.CurrentItem.Scale = App.InitialZ
                IconLayer.PanX = CurrentEffect.TargetPanX
                IconLayer.PanY = CurrentEffect.TargetPanY
                IconLayer.Invalidate()
                ' The snapshot is restored and the hook is called here, because the chained return
                ' exits before the shared reset below. ReturnStepCount 6 restarts the shortening step
                ' lengths.
                If CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.JumpToFocusAndReturn Then
                    finishedEffect = CurrentEffect.CurrentZoom
                    CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.None
                    IconLayer.Opacity = CurrentEffect.SavedOpacity
                    IconLayer.CurrentItem.Zoom = CurrentEffect.SavedZoom
                    EffectProgress = CurrentEffect.SavedProgress
                    OnEffectCompleted(finishedEffect)
                    If NodeHistory.Count = 0 Then
                        StartEffect(DisplaySettings.ZoomLevel.ReturnFocus)
                        Return
                    End If
                    CurrentEffect.ReturnStepCount = 6
                    StartEffect(DisplaySettings.ZoomLevel.ReturnStep)
                    Return
                End If
        End Select

        ' Shared reset for every effect that did not return above. CurrentZoom goes to None before
        ' the hook runs, so OnEffectCompleted can start a new effect without StartEffect finishing
        ' this one again.
        finishedEffect = CurrentEffect.CurrentZoom
        CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.None
        IconLayer.Opacity = CurrentEffect.SavedOpacity
        IconLayer.CurrentItem.Zoom = CurrentEffect.SavedZoom
        EffectProgress = CurrentEffect.SavedProgress
        OnEffectCompleted(finishedEffect)
    End Sub

    ''' <summary>
    ''' Runs on the launcher thread. It starts the item's DirectoryPath with its arguments and
    ''' window style, in its ParentDirectory. Dispose releases only the Process object, not the
    ''' started program. Failures are logged with those three values and shown in a message box from
    ''' this thread.
    ''' </summary>
    Private Sub LaunchItem(ByVal item As IconItem)
        Try
            Dim proc As Process = New Process()
            proc.StartInfo.WorkingDirectory = item.ParentDirectory
            proc.StartInfo.Arguments = item.Arguments
            proc.StartInfo.FileName = item.DirectoryPath
            proc.StartInfo.WindowStyle = item.WindowStyle
            proc.Start()
            proc.Dispose()
            proc = Nothing
        Catch ex As Exception
            ErrorLogger.LogError("exeFilename=" & item.DirectoryPath & ":Argument=" & item.Arguments & ":WorkingDirectory=" & item.ParentDirectory)
            ErrorLogger.LogError(ex.ToString())
            MessageBox.Show(ex.Message, "Prospector", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Hook called just before a launched item starts and when BigToSmall finishes; empty here.
    ''' </summary>
    Public Overridable Sub OnEffectStarting()

    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        ' The backdrop is drawn only when a screenshot or picture is in use and progress lies from
        ' 0 up to but not including 1. The tint is BackColor with an alpha of 255 times progress:
        ' 0.5 gives 128 after CInt rounding, and 0 leaves the picture untinted.
        If App.UseScreenshot OrElse App.PictureFileName <> "" Then
            If Backdrop IsNot Nothing AndAlso EffectProgress < 1 AndAlso EffectProgress >= 0 Then
                e.Graphics.DrawImage(Backdrop, 0, 0)
                Using tint As New SolidBrush(Color.FromArgb(CInt(255 * EffectProgress), BackColor.R, BackColor.G, BackColor.B)), border As New Pen(GraphicsUtil.AdjustBrightness(BackColor, 60), 2)
                    e.Graphics.FillPath(tint, OuterPath)
                    e.Graphics.DrawPath(border, InnerPath)
                End Using
            End If
        End If
    End Sub


End Class
