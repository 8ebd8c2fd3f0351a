Imports priterex.capture

''' <summary>
''' Starts the program and lives in the tray: it loads setting.xml and the layer set, creates the
''' launcher and the editor, and turns global input into the hot keys that open the launcher.
''' </summary>
Public Class TrayHost
    Implements IDisposable

    Public Event [Exit]()

    Public Settings As AppSettings
    Public Store As SettingsStore
    Public WithEvents Launcher As MainForm
    Public WithEvents Editor As ConfigMainForm
    Public WithEvents Capture As MouseCapture
    Public Tray As NotifyIcon

    ''' <summary>The hot key whose launcher is showing, Nothing while it is closed.</summary>
    Private _openKey As ShortcutLabel
    ''' <summary>The last three wheel turns (+1 or -1) and when each came.</summary>
    Private ReadOnly _wheel As New List(Of KeyValuePair(Of Integer, Double))

    Public Sub Start()
        Dim splash As New SplashWindow
        splash.Show()
        splash.Refresh()

        Me.Settings = New AppSettings
        DiagramElement.Theme = Me.Settings
        NodeGraph.Settings = Me.Settings
        IconLayerForm.Settings = Me.Settings
        MainFormBase.App = Me.Settings
        ItemSelectorControl.SharedDocument = Me.Settings
        LayerTreeControl.SharedDocument = Me.Settings

        Me.Store = New SettingsStore
        If Not Me.Store.LoadFile(Me.Settings.LayerSetFile) Then Me.Store.ResetLayers()

        Me.Launcher = New MainForm
        Me.Launcher.ViewAnchor = New ShortcutLabel
        Me.Editor = New ConfigMainForm
        Me.Editor.ViewAnchor = New ShortcutLabel
        Me.Editor.LayerSetDocument = Me.Store
        Me.Editor.SceneNodes = Me.Store.Layers
        Me.Editor.IconLayer.CurrentItem = Me.Store.FirstLayer
        Me.Editor.IconLayer.CurrentItem.Scale = Me.Settings.InitialZ
        Me.OnLayerSetOpened()

        Dim menu As New ContextMenuStrip
        menu.Items.Add("編集画面", Nothing, Sub() Me.ShowEditor())
        menu.Items.Add("終了", Nothing, Sub() RaiseEvent [Exit]())
        Me.Tray = New NotifyIcon With {.Icon = Me.Editor.Icon, .Text = "Prospector", .ContextMenuStrip = menu, .Visible = True}

        Me.Capture = New MouseCapture
        Me.Capture.Start()
        splash.Close()
    End Sub

    ''' <summary>
    ''' A new or opened layer set replaces the launcher's graphs, history and hot-key state; the
    ''' editor has already moved itself to the new set's first layer.
    ''' </summary>
    Private Sub OnLayerSetOpened() Handles Editor.LayerSetOpened
        Me.Launcher.SceneNodes = Me.Store.Layers
        Me.Launcher.NodeHistory = New Stack(Of NodeGraph)
        Me.Launcher.CurrentState = Me.Store.FirstLayer
        Me._openKey = Nothing
    End Sub

    Public Sub ShowEditor()
        Me.Editor.UpdateClipRegions()
    End Sub


    ''' <summary>Opens the launcher on the hot key's layer and start position (or the last view).</summary>
    Public Sub OpenLauncher(ByVal hotkey As ShortcutLabel)
        Dim anchor As ShortcutLabel = Me.Launcher.ViewAnchor
        Dim keep As Boolean = Me.Settings.KeepLastLayer AndAlso anchor.Current IsNot Nothing AndAlso anchor.Trigger = hotkey.Trigger
        anchor.Trigger = hotkey.Trigger
        anchor.LayerKey = hotkey.LayerKey
        anchor.Location = hotkey.Location
        anchor.IsDoubled = hotkey.IsDoubled
        Me.Launcher.NodeHistory.Clear()
        ' The layer is laid out at the launcher's bounds before the start position's pan is taken
        ' from it; the editor shares the layout's anchors.
        Dim area As Rectangle = Screen.FromPoint(Cursor.Position).WorkingArea
        Dim size As New Size(CInt(area.Width * Me.Settings.BackgroundSizeWidth), CInt(area.Height * Me.Settings.BackgroundSizeHeight))
        Me.Launcher.Bounds = New Rectangle(area.X + (area.Width - size.Width) \ 2, area.Y + (area.Height - size.Height) \ 2, size.Width, size.Height)
        Me.Launcher.IconLayer.Bounds = Me.Launcher.Bounds
        Me.Launcher.IconLayer.RefreshLayout()
        If keep Then
            Me.Launcher.CurrentState = anchor.Current
            Me.Launcher.IconLayer.PanX = anchor.PanX
            Me.Launcher.IconLayer.PanY = anchor.PanY
        Else
            Me.Launcher.CurrentState = Me.Store.Layers(hotkey.LayerKey)
            Me.Launcher.CurrentState.Scale = Me.Settings.InitialZ
            Dim layer As NodeGraph = Me.Launcher.CurrentState
            ' The start position's chip, as FocusShortcut pans to it; an empty start cell as a cell.
            Dim start As Point = layer.GetNodePosition(If(layer.HasNodeAt(anchor.Location.X, anchor.Location.Y), layer.NodeAt(anchor.Location.X, anchor.Location.Y), New DiagramElement With {.Column = anchor.Location.X, .Row = anchor.Location.Y}))
            Me.Launcher.IconLayer.PanX = start.X
            Me.Launcher.IconLayer.PanY = start.Y
        End If
        Me.Launcher.IsIconActive = hotkey.IsDoubled
        Me.Launcher.AnchorPoint = New Point(Me.Launcher.Left + size.Width \ 2, Me.Launcher.Top + size.Height \ 2)
        Me._openKey = hotkey
        Me.Launcher.UpdateClipRegions()
    End Sub

    ''' <summary>A trigger opens its hot key's launcher, or closes the launcher it opened.</summary>
    Public Sub OnTrigger(ByVal trigger As AppSettings.ShapeKind)
        If Me.Editor.Visible OrElse Not Me.Store.Hotkeys.ContainsKey(trigger) Then Return
        If Me.Launcher.Visible Then
            If Me._openKey IsNot Nothing AndAlso Me._openKey.Trigger = trigger Then Me.CloseLauncher()
            Return
        End If
        Me.OpenLauncher(Me.Store.Hotkeys(trigger))
    End Sub

    Private Sub CloseLauncher()
        Me._openKey = Nothing
        Me.Launcher.CloseLauncher()
    End Sub

    Private Shared Function Now() As Double
        Return Environment.TickCount
    End Function

    ''' <summary>True on the second press within the system's double-click time.</summary>
    Private Function IsDoublePress(ByVal trigger As AppSettings.ShapeKind) As Boolean
        If Not Me.Store.Hotkeys.ContainsKey(trigger) Then Return False
        Dim hotkey As ShortcutLabel = Me.Store.Hotkeys(trigger)
        hotkey.FirstTime = hotkey.LastTime
        hotkey.LastTime = Now()
        If hotkey.LastTime - hotkey.FirstTime > SystemInformation.DoubleClickTime Then Return False
        hotkey.LastTime = 0
        Return True
    End Function

    Public Sub OnKeyDown(ByVal sender As Object, ByVal e As MouseCapture.MouseCaptureEventArgs) Handles Capture.KeyDown
        If Me.Launcher.Visible Then
            Select Case e.KeyCode
                Case InputConstants.KeyEscape
                    Me.CloseLauncher()
                    Return
                Case InputConstants.KeyHome
                    Me.Launcher.ShowFavorites()
                    Return
            End Select
        End If
        Dim trigger As AppSettings.ShapeKind
        Select Case e.KeyCode
            Case InputConstants.KeyLMenu, InputConstants.KeyRMenu : trigger = AppSettings.ShapeKind.AltDouble
            Case InputConstants.KeyLControl, InputConstants.KeyRControl : trigger = AppSettings.ShapeKind.CtrlDouble
            Case InputConstants.KeyLShift, InputConstants.KeyRShift : trigger = AppSettings.ShapeKind.ShiftDouble
            Case InputConstants.KeyInsert : trigger = AppSettings.ShapeKind.InsertDouble
            Case InputConstants.KeyNumLock : trigger = AppSettings.ShapeKind.NumLockDouble
            Case InputConstants.KeyScrollLock : trigger = AppSettings.ShapeKind.ScrollLockDouble
            Case InputConstants.KeyPause
                If Me.IsDoublePress(AppSettings.ShapeKind.PauseDouble) Then
                    Me.OnTrigger(AppSettings.ShapeKind.PauseDouble)
                Else
                    Me.OnTrigger(AppSettings.ShapeKind.Pause)
                End If
                Return
            Case Else : Return
        End Select
        If Me.IsDoublePress(trigger) Then Me.OnTrigger(trigger)
    End Sub

    Public Sub OnMouseDown(ByVal sender As Object, ByVal e As MouseCapture.MouseCaptureEventArgs) Handles Capture.MouseDown
        Select Case e.Button
            Case MouseCapture.MouseButtons.Middle : Me.OnTrigger(AppSettings.ShapeKind.MiddleButton)
            Case MouseCapture.MouseButtons.XButton1 : Me.OnTrigger(AppSettings.ShapeKind.XButton1)
            Case MouseCapture.MouseButtons.XButton2 : Me.OnTrigger(AppSettings.ShapeKind.XButton2)
        End Select
    End Sub

    Public Sub OnMouseMove(ByVal sender As Object, ByVal e As MouseCapture.MouseCaptureEventArgs) Handles Capture.MouseMove
        If Me.Launcher.Visible AndAlso Me._openKey IsNot Nothing Then Me.Launcher.PanView(e.X, e.Y, e.Button)
    End Sub

    ''' <summary>Wheel turns reach the editor, and ↑↓↑ or ↓↑↓ within the double-click time are triggers.</summary>
    Public Sub OnMouseWheel(ByVal sender As Object, ByVal e As MouseCapture.MouseCaptureEventArgs) Handles Capture.MouseWheel
        If Me.Editor.Visible Then
            Me.Editor.OnGlobalMouseWheel(e)
            Return
        End If
        Me._wheel.Add(New KeyValuePair(Of Integer, Double)(Math.Sign(e.Delta), Now()))
        If Me._wheel.Count > 3 Then Me._wheel.RemoveAt(0)
        If Me._wheel.Count < 3 OrElse Me._wheel(2).Value - Me._wheel(0).Value > SystemInformation.DoubleClickTime * 2 Then Return
        Dim pattern As String = String.Join(",", Me._wheel.Select(Function(w) w.Key))
        If pattern = "1,-1,1" Then
            Me._wheel.Clear()
            Me.OnTrigger(AppSettings.ShapeKind.WheelUpDownUp)
        ElseIf pattern = "-1,1,-1" Then
            Me._wheel.Clear()
            Me.OnTrigger(AppSettings.ShapeKind.WheelDownUpDown)
        End If
    End Sub

    ''' <summary>The ring menu's "edit" command opens the editor on that chip.</summary>
    Private Sub OnConfigTipRequested(ByVal chip As DiagramElement) Handles Launcher.ConfigTipRequested
        ' The editor opens on the chip's layer: the tree that its open rebuilds, and ShowChip, hand
        ' the editor's current layer's offset and scale on to the layer they select.
        Me.Editor.IconLayer.CurrentItem = chip.StartPort
        Me.ShowEditor()
        Me.Editor.ShowChip(chip)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Me.Capture IsNot Nothing Then Me.Capture.Dispose()
        If Me.Tray IsNot Nothing Then
            Me.Tray.Visible = False
            Me.Tray.Dispose()
        End If
    End Sub
End Class
