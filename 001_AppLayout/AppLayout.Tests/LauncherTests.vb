Imports priterex.capture

Public Class LauncherTests
    Private Shared Function Chip(ByVal host As TrayHost, ByVal column As Integer, ByVal row As Integer) As DiagramElement
        ' Reads from whatever layer the launcher shows now, so the same cell gives different chips
        ' as the launcher moves between layers.
        Return host.Launcher.CurrentState.NodeAt(column, row)
    End Function

    ''' <summary>A hot key of the given kind that opens the tutorial's second layer.</summary>
    Private Shared Sub AddHotKey(ByVal host As TrayHost, ByVal trigger As AppSettings.ShapeKind)
        ' The hot key is registered straight in the store under its trigger, and the launcher
        ' looks it up from there.
        host.Store.Hotkeys.Add(trigger, New ShortcutLabel With {.Trigger = trigger, .LayerKey = "20260101000001"})
    End Sub

    <Fact>
    Public Sub TheMiddleButtonOpensTheLauncherOnTheHotKeysLayer()
        Using host As TrayHost = Running.Launcher()
            Assert.True(host.Launcher.Visible)
            ' Running.Launcher opens through the middle button's hot key, so the launcher shows
            ' that hot key's layer.
            Assert.Same(host.Store.Layers("20260101000000"), host.Launcher.CurrentState)
        End Using
    End Sub

    <Fact>
    Public Sub AKeyTriggerNeedsTwoPressesAndOpensOnItsStartPositionAsHomeLeavesIt()
        Using host As TrayHost = Running.Start(Running.Tutorial)
            ' Location (1, 0) is the start cell that gets focus when the launcher opens through
            ' this hot key.
            Dim hotkey As New ShortcutLabel With {.Trigger = AppSettings.ShapeKind.CtrlDouble, .LayerKey = "20260101000000", .Location = New Point(1, 0)}
            host.Store.Hotkeys.Add(hotkey.Trigger, hotkey)
            Running.Press("Control_L")
            ' The first press only stamps LastTime on the hot key, so the launcher stays hidden.
            Assert.True(Running.Pump(Function() hotkey.LastTime <> 0))
            Assert.False(host.Launcher.Visible)
            Running.Press("Control_R")
            ' A Ctrl press on the other side completes the double press; Pump waits until the
            ' opening zoom has finished.
            Assert.True(Running.Pump(Function() host.Launcher.Visible AndAlso host.Launcher.CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.None))
            Assert.True(Running.Pump(Function() Chip(host, 1, 0) Is host.Launcher.CurrentState.Focus))
            ' The pan is stored before Home so it can be compared once the return effect ends.
            Dim panX As Double = host.Launcher.IconLayer.PanX, panY As Double = host.Launcher.IconLayer.PanY
            Running.Press("Home")
            ' Home runs a ReturnFocus effect back to the start cell; after it ends the pan is back
            ' within 1.0 of where it was.
            Assert.True(Running.Pump(Function() host.Launcher.CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.ReturnFocus))
            Running.Pump(Function() host.Launcher.CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.None)
            Assert.Equal(panX, host.Launcher.IconLayer.PanX, 1.0)
            Assert.Equal(panY, host.Launcher.IconLayer.PanY, 1.0)
        End Using
    End Sub

    <Fact>
    Public Sub TheWheelPatternUpDownUpOpensItsHotKey()
        Using host As TrayHost = Running.Start(Running.Tutorial)
            AddHotKey(host, AppSettings.ShapeKind.WheelUpDownUp)
            ' Up and down match only part of the pattern, so nothing opens until the third notch,
            ' up again.
            Running.Wheel(120)
            Running.Wheel(-120)
            Assert.False(host.Launcher.Visible)
            Running.Wheel(120)
            Assert.True(host.Launcher.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub MovingTheMousePansTheView()
        Using host As TrayHost = Running.Launcher()
            Dim panX As Double = host.Launcher.IconLayer.PanX
            Dim anchor As Point = host.Launcher.AnchorPoint
            ' A move 30 pixels right of the anchor pans by 30 times the scale, e.g. 60 at scale 2;
            ' compared to 3 decimal places.
            host.OnMouseMove(Nothing, Running.Input(x:=anchor.X + 30, y:=anchor.Y))
            Assert.Equal(panX + 30 * host.Launcher.CurrentState.Scale, host.Launcher.IconLayer.PanX, 3)
        End Using
    End Sub

    <Fact>
    Public Sub EscapeClosesTheLauncher()
        Using host As TrayHost = Running.Launcher()
            host.OnKeyDown(Nothing, Running.Input(key:=InputConstants.KeyEscape))
            Assert.True(Running.Pump(Function() Not host.Launcher.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub TheSameHotKeyClosesTheLauncher()
        Using host As TrayHost = Running.Launcher()
            ' A second middle button press while the launcher is open closes it.
            host.OnMouseDown(Nothing, Running.Input(MouseCapture.MouseButtons.Middle))
            Assert.True(Running.Pump(Function() Not host.Launcher.Visible))
        End Using
    End Sub

    <Fact>
    Public Sub ClickingAFolderChipExpandsItAndBackspaceGoesBack()
        Using host As TrayHost = Running.Launcher()
            Dim start As NodeGraph = host.Launcher.CurrentState
            Dim folder As IconItem = CType(Chip(host, 1, 0), IconItem)
            ' Focus is set directly rather than by moving the pointer; the click then acts on the
            ' focused chip.
            start.Focus = folder
            Running.Click(host.Launcher.IconLayer, MouseButtons.Left)
            ' The folder expands into a layer held in its EndPort, and the launcher moves into
            ' that layer.
            Assert.True(Running.Pump(Function() host.Launcher.IconLayer.CurrentItem Is folder.EndPort AndAlso folder.EndPort IsNot Nothing))
            ' The expanded layer lists the folder's files, the tutorial file among them.
            Assert.True(folder.EndPort.Values.OfType(Of IconItem).Any(Function(i) i.DirectoryPath.EndsWith("FirstTutorial.lys")))
            ' Waits for the zoom to settle before typing.
            Running.Pump(Function() host.Launcher.CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.None)
            ' ChrW(8) is Backspace, which goes back to the layer the folder was opened from.
            Running.Type(host.Launcher.IconLayer, ChrW(8))
            Assert.True(Running.Pump(Function() host.Launcher.IconLayer.CurrentItem Is start))
        End Using
    End Sub

    <Fact>
    Public Sub ClickingAGateEntersItsLayerAndHomeReturns()
        Using host As TrayHost = Running.Launcher()
            Dim start As NodeGraph = host.Launcher.CurrentState
            ' Cell (2, 0) holds the gate to the second layer.
            start.Focus = Chip(host, 2, 0)
            Running.Click(host.Launcher.IconLayer, MouseButtons.Left)
            Assert.True(Running.Pump(Function() host.Launcher.IconLayer.CurrentItem Is host.Store.Layers("20260101000001")))
            Running.Pump(Function() host.Launcher.CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.None)
            host.OnKeyDown(Nothing, Running.Input(key:=InputConstants.KeyHome))
            ' Home steps back to the start layer.
            Assert.True(Running.Pump(Function() host.Launcher.IconLayer.CurrentItem Is start))
            ' The step back ends by moving to the start position, which runs as an effect of its own.
            Assert.True(Running.Pump(Function() host.Launcher.CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.ReturnFocus))
        End Using
    End Sub

    <Fact>
    Public Sub ClickingAFileChipLaunchesIt()
        Using host As TrayHost = Running.Launcher()
            Dim marker As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
            Dim script As String = marker & ".sh"
            ' A shell script that creates the marker file; the file appearing proves the chip was
            ' run. The test relies on /bin/sh and chmod.
            IO.File.WriteAllText(script, "#!/bin/sh" & vbLf & "touch " & marker & vbLf)
            Process.Start("chmod", "+x " & script).WaitForExit()
            Dim chip As New IconItem(script)
            host.Launcher.CurrentState.PlaceNode(chip, 4, 4)
            host.Launcher.CurrentState.Focus = chip
            Running.Click(host.Launcher.IconLayer, MouseButtons.Left)
            Assert.True(Running.Pump(Function() IO.File.Exists(marker)))
        End Using
    End Sub

    <Fact>
    Public Sub AKeypadDigitNarrowsTheViewAndMinusWidensIt()
        Using host As TrayHost = Running.Launcher()
            For column As Integer = 0 To 3
                For row As Integer = 2 To 5
                    ' Sixteen chips fill columns 0 to 3 of rows 2 to 5, so at least one partition
                    ' cell holds more than one chip.
                    host.Launcher.CurrentState.PlaceNode(New IconItem(Running.Tutorial), column, row)
                Next
            Next
            host.Launcher.IconLayer.RefreshView()
            Dim partition As GridPartitioner = host.Launcher.IconLayer.ActiveViewState
            ' Picks the partition cell with the most chips; OrderBy is stable, so among ties Last
            ' takes the one latest in enum order.
            Dim cell As GridPartitioner.GridCell = [Enum].GetValues(GetType(GridPartitioner.GridCell)).Cast(Of GridPartitioner.GridCell).OrderBy(Function(c) partition(c).Count).Last()
            Assert.True(partition(cell).Count > 1)
            ' The digits follow the numeric keypad: 1 is the bottom-left cell, 9 the top-right.
            Running.Type(host.Launcher.IconLayer, CStr(CInt(cell) + 1)(0))
            ' Narrowing pushes one view state onto the history, and "-" pops it back to none.
            Assert.Equal(1, host.Launcher.IconLayer.ViewStateHistory.Count)
            Running.Pump(Function() host.Launcher.CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.None)
            Running.Type(host.Launcher.IconLayer, "-"c)
            Assert.Equal(0, host.Launcher.IconLayer.ViewStateHistory.Count)
        End Using
    End Sub

    <Fact>
    Public Sub TheRightButtonOpensTheRingMenuWhoseBackwardClosesIt()
        Using host As TrayHost = Running.Launcher()
            Dim start As NodeGraph = host.Launcher.CurrentState
            start.Focus = Chip(host, 1, 0)
            ' A right click on the focused chip opens the ring menu as a layer of its own in
            ' context-menu mode.
            Running.Click(host.Launcher.IconLayer, MouseButtons.Right)
            Dim menu As NodeGraph = host.Launcher.IconLayer.CurrentItem
            Assert.Equal(NodeGraph.NodeMode.コンテキストメニュー, menu.Mode)
            Running.Pump(Function() host.Launcher.CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.None)
            ' Focusing the Backward entry and clicking it leaves the menu for the layer it was
            ' opened from.
            menu.Focus = menu.Values.First(Function(c) c.Text = InputConstants.Backward)
            Running.Click(host.Launcher.IconLayer, MouseButtons.Left)
            Assert.True(Running.Pump(Function() host.Launcher.IconLayer.CurrentItem Is start))
        End Using
    End Sub

    ''' <summary>
    ''' A chip on the gate's layer, on the editor's first open or once the editor was opened from the
    ''' tray and closed on the first layer, which the gate's zoom then leaves far inside: once painted,
    ''' the canvas shows the chip's cell among others, not the inside of one cell.
    ''' </summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub TheRingMenusEditCommandOpensTheEditorOnTheChip(ByVal editorOpenedBefore As Boolean)
        Using host As TrayHost = Running.Launcher(Sub(started)
                                                      ' With False the launcher starts at once; with True
                                                      ' the editor is first opened, set to the first layer
                                                      ' and closed, the second case of the summary.
                                                      If Not editorOpenedBefore Then Return
                                                      Running.OpenEditor(started)
                                                      started.Editor.LayersControl.SelectedItem = started.Store.FirstLayer
                                                      started.Editor.Close()
                                                      Running.Pump(Function() Not started.Editor.Visible)
                                                  End Sub)
            Dim layer As NodeGraph = host.Store.Layers("20260101000001")
            Dim file As New IconItem(Running.Tutorial)
            ' A file chip at (1, 1) of the gate's layer; the canvas checks below expect cell 1 in
            ' view.
            layer.PlaceNode(file, 1, 1)
            host.Launcher.CurrentState.Focus = Chip(host, 2, 0)
            Running.Click(host.Launcher.IconLayer, MouseButtons.Left)
            Assert.True(Running.Pump(Function() host.Launcher.IconLayer.CurrentItem Is layer AndAlso host.Launcher.CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.None))
            layer.Focus = file
            Running.Click(host.Launcher.IconLayer, MouseButtons.Right)
            Dim menu As NodeGraph = host.Launcher.IconLayer.CurrentItem
            Running.Pump(Function() host.Launcher.CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.None)
            ' The GotoConfig entry opens the editor, and OpenEditor is given the click that
            ' triggers it.
            menu.Focus = menu.Values.First(Function(c) c.Text = InputConstants.GotoConfig)
            Assert.True(Running.OpenEditor(host, Sub() Running.Click(host.Launcher.IconLayer, MouseButtons.Left)))
            Assert.Same(file, host.Editor.IconLayer.CurrentItem.Focus)
            Dim canvas As IconLayerForm = host.Editor.IconLayer
            ' The canvas corners must map to different cells, with (1, 1) between them, so several
            ' cells are in view and not the inside of one.
            Dim topLeft As Point = canvas.ScreenToItem(0, 0)
            Dim bottomRight As Point = canvas.ScreenToItem(canvas.ClientSize.Width, canvas.ClientSize.Height)
            Assert.NotEqual(topLeft, bottomRight)
            Assert.InRange(1, topLeft.X, bottomRight.X)
            Assert.InRange(1, topLeft.Y, bottomRight.Y)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub TheWheelZooms()
        Using host As TrayHost = Running.Launcher()
            Dim scale As Double = host.Launcher.CurrentState.Scale
            Running.Wheel(-120, host.Launcher.IconLayer)
            ' A negative delta zooms the launcher in.
            Assert.True(host.Launcher.CurrentState.Scale > scale)
        End Using
    End Sub

    <Fact>
    Public Sub SmallChipsZoomedFarOutStillPaint()
        Using host As TrayHost = Running.Launcher()
            host.Launcher.CurrentState.RemoveNodeAt(2, 0)
            host.Settings.IconSize = 4
            host.Settings.IconMargin = 0
            host.Settings.LayerSpanZ = 3
            host.Settings.PerspectivePower = 2
            ' Twenty-five notches inward, with 4-pixel icons, no margin and these depth settings,
            ' push Scale above 8.
            For notch As Integer = 1 To 25
                Running.Wheel(-120, host.Launcher.IconLayer)
            Next
            Assert.True(host.Launcher.CurrentState.Scale > 8)
            ' A paint that never ends would hang the program, so it runs on a thread of its own here.
            Dim layer As IconLayerForm = host.Launcher.IconLayer
            Dim painter As New Threading.Thread(Sub()
                                                    ' Painting goes to an offscreen bitmap the size of
                                                    ' the canvas.
                                                    Using picture As New Bitmap(layer.Width, layer.Height), g As Graphics = Graphics.FromImage(picture)
                                                        Running.Raise(layer, "OnPaint", New PaintEventArgs(g, layer.ClientRectangle))
                                                    End Using
                                                End Sub) With {.IsBackground = True}
            painter.Start()
            ' Join gives the paint five seconds; False means it is still running, and the
            ' background thread does not keep the process alive.
            Assert.True(painter.Join(5000))
        End Using
    End Sub

    <Fact>
    Public Sub TheMiddleButtonOnAFileChipShowsItsLocationInExplorer()
        Using host As TrayHost = Running.Launcher()
            Dim bin As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(bin)
            IO.File.WriteAllText(Path.Combine(bin, "explorer.exe"), "#!/bin/sh" & vbLf & "echo ""$@"" > " & bin & "/shown" & vbLf)
            Process.Start("chmod", "+x " & Path.Combine(bin, "explorer.exe")).WaitForExit()
            Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
            host.Launcher.CurrentState.Focus = Chip(host, 0, 0)
            Running.Click(host.Launcher.IconLayer, MouseButtons.Middle)
            ' The file appearing shows that the middle button on the file chip at (0, 0) ran
            ' explorer.exe.
            Assert.True(Running.Pump(Function() IO.File.Exists(Path.Combine(bin, "shown"))))
        End Using
    End Sub
End Class
