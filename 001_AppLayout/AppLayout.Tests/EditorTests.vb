''' <summary>
''' Drives the editor window of a running tray host through its menu items, side panels and mouse
''' messages raised on the canvas, then checks the layer store, the settings and the files that
''' result. Each test starts a host with Running.Editor inside Using and ends by hiding or closing
''' the editor. The private helpers build on one another: Layer picks a layer by its position in the
''' store, Mouse finds a canvas pixel over a given cell and raises a mouse handler there, and
''' ClickCell, OpenCellMenu and ShownFolder combine these into clicks, menu openings and panning
''' onto the tutorial's folder chip. Prompts and dialogs are answered ahead of the click that raises
''' them, through Running.Answer and Running.WhenShown.
''' </summary>
Public Class EditorTests
    Private Shared Function Layer(ByVal host As TrayHost, ByVal index As Integer) As NodeGraph
        ' Layers are picked by position in the order of Store.Layers.Values, not by key, so index
        ' 0 is whichever layer that collection yields first.
        Return host.Store.Layers.Values(index)
    End Function

    ''' <summary>A mouse message on the editor's canvas over a cell of the current layer (or of the layer drawn over it).</summary>
    Private Shared Sub Mouse(ByVal host As TrayHost, ByVal name As String, ByVal button As MouseButtons, ByVal column As Integer, ByVal row As Integer, Optional ByVal layer As NodeGraph = Nothing)
        ' Scans the canvas client area on a 4-pixel grid and raises the named handler at the first
        ' sampled pixel that maps to the wanted cell; the event carries that pixel's client
        ' coordinates.
        Dim canvas As IconLayerForm = host.Editor.IconLayer
        ' The outer loop runs over x and the inner over y, so the hit found is the leftmost
        ' sampled column that reaches the cell, then its topmost pixel. If no sample maps to the
        ' cell, nothing is raised and the method just returns, so only the caller's later asserts
        ' notice.
        For x As Integer = 0 To canvas.ClientSize.Width Step 4
            For y As Integer = 0 To canvas.ClientSize.Height Step 4
                ' Maps through the layer passed in when there is one, so a point can be aimed at a
                ' layer drawn over the current one, as the link-mode test does with the gate's end
                ' layer; otherwise the canvas's current layer is used.
                If canvas.ScreenToItem(x, y, If(layer, canvas.CurrentItem)) = New Point(column, row) Then
                    ' One click with a wheel delta of 0; the button is passed through, so a down
                    ' and an up can use different buttons, as OpenCellMenu does.
                    Running.Raise(canvas, name, New MouseEventArgs(button, 1, x, y, 0))
                    ' Returning after the first hit keeps it to one message per call.
                    Return
                End If
            Next
        Next
    End Sub

    ''' <summary>The tutorial's folder chip, with the editor panned to it.</summary>
    Private Shared Function ShownFolder(ByVal host As TrayHost) As IconItem
        ' Cell (1, 0) of the first layer holds the tutorial's folder chip; the cast throws if that
        ' cell holds another kind of chip.
        Dim folder As IconItem = CType(Layer(host, 0).NodeAt(1, 0), IconItem)
        ' Panning to the chip puts its cell on screen, which Mouse needs in order to find a pixel
        ' over it.
        host.Editor.ShowChip(folder)
        Return folder
    End Function

    ''' <summary>A left click on a cell: it focuses the chip there, or acts in the current mode.</summary>
    Private Shared Sub ClickCell(ByVal host As TrayHost, ByVal column As Integer, ByVal row As Integer)
        ' A left down and up on the same cell make one click.
        Mouse(host, "OnMouseDown", MouseButtons.Left, column, row)
        Mouse(host, "OnMouseUp", MouseButtons.Left, column, row)
    End Sub

    ''' <summary>The gate panel for a gate on the first layer, with a layer chosen in its list.</summary>
    Private Shared Sub ChooseGateLayer(ByVal host As TrayHost, ByVal gate As GradientShape, ByVal target As NodeGraph)
        ' Selecting the first layer in the tree makes it the canvas's current item, so the gate is
        ' focused on the layer it was placed on.
        host.Editor.LayersControl.SelectedItem = Layer(host, 0)
        ' The focused chip of the current layer is the one the gate panel edits.
        host.Editor.IconLayer.CurrentItem.Focus = gate
        ' The panel is given its layer and the whole layer table by hand before PrepareLayout,
        ' which builds its controls from them.
        host.Editor.LinkGateTipPanel.CurrentItem = host.Editor.IconLayer.CurrentItem
        host.Editor.LinkGateTipPanel.ItemsByName = host.Store.Layers
        host.Editor.LinkGateTipPanel.PrepareLayout()
        ' Single requires the panel to hold exactly one combo box. Choosing the target there is
        ' what links the gate, which the callers then wait for with Running.Pump.
        host.Editor.LinkGateTipPanel.Controls.OfType(Of ComboBox).Single().SelectedItem = target
    End Sub

    ''' <summary>A click that drops the selection on an empty cell, then the right click that opens its menu.</summary>
    Private Shared Sub OpenCellMenu(ByVal host As TrayHost, ByVal column As Integer, ByVal row As Integer)
        ' The left down on an empty cell drops the chip selection, so the right up that follows
        ' opens the empty-cell menu rather than a chip's menu.
        Mouse(host, "OnMouseDown", MouseButtons.Left, column, row)
        Mouse(host, "OnMouseUp", MouseButtons.Right, column, row)
    End Sub

    <Fact>
    Public Sub SelectingALayerInTheTreeShowsIt()
        Using host As TrayHost = Running.Editor()
            ' Setting the tree's SelectedItem alone is enough; the canvas follows without any
            ' click.
            host.Editor.LayersControl.SelectedItem = Layer(host, 1)
            Assert.Same(Layer(host, 1), host.Editor.IconLayer.CurrentItem)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub TheEmptyCellMenuMakesAGateChip()
        Using host As TrayHost = Running.Editor()
            ' Counting before and after keeps the test valid however many gates the tutorial's
            ' first layer already holds.
            Dim gates As Integer = Layer(host, 0).Values.OfType(Of GradientShape).Count
            ' The item is clicked without first choosing a cell, so only the rise in the number of
            ' GradientShape chips is checked, not where the new one lands.
            host.Editor.GateTipMenuItem.PerformClick()
            Assert.Equal(gates + 1, Layer(host, 0).Values.OfType(Of GradientShape).Count)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub TheGatePanelLinksAGateToTheChosenLayer()
        Using host As TrayHost = Running.Editor()
            Dim gate As New GradientShape
            ' A new gate at the free cell (6, 6) of the first layer; the same cell is later
            ' expected to be taken on the target layer too.
            Layer(host, 0).PlaceNode(gate, 6, 6)
            ChooseGateLayer(host, gate, Layer(host, 1))
            ' Pump's result is asserted, so the test fails if the gate's EndPort never becomes the
            ' second layer.
            Assert.True(Running.Pump(Function() gate.EndPort Is Layer(host, 1)))
            ' Linking also places a chip at the gate's own cell on the target layer.
            Assert.True(Layer(host, 1).HasNodeAt(6, 6))
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub ALinkedGatesTargetCellIsTheCellClickedInLinkMode()
        Using host As TrayHost = Running.Editor()
            ' Cell (2, 0) of the first layer holds a gate that is already linked, so its EndPort
            ' can be used below to aim at the end layer.
            Dim gate As GradientShape = CType(Layer(host, 0).NodeAt(2, 0), GradientShape)
            host.Editor.ShowChip(gate)
            ' After ShowChip pans to it, a click on the gate's cell focuses it, so the link panel
            ' works on that gate.
            ClickCell(host, 2, 0)
            ' In link mode, the next left button up on the canvas chooses the gate's target cell.
            host.Editor.LinkGateTipPanel.ShootLinkChecked = True
            ' Aimed through the gate's end layer, so (1, 1) is a cell of that layer and not of the
            ' first layer.
            Mouse(host, "OnMouseUp", MouseButtons.Left, 1, 1, gate.EndPort)
            ' The gate's offset becomes the clicked cell (1, 1), a PolygonNode stands there on the
            ' second layer, and (0, 0) on that layer stays empty.
            Assert.Equal(New Point(1, 1), New Point(gate.OffsetX, gate.OffsetY))
            Assert.IsType(Of PolygonNode)(Layer(host, 1).NodeAt(1, 1))
            Assert.False(Layer(host, 1).HasNodeAt(0, 0))
            ' Link mode switches itself off after one pick.
            Assert.False(host.Editor.LinkGateTipPanel.ShootLinkChecked)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub ALayerIsAddedWithTheNameAskedRenamedInItsPanelAndDeleted()
        Using host As TrayHost = Running.Editor()
            Dim count As Integer = host.Store.Layers.Count
            ' Adding asks for a name, and the OK queued here accepts it.
            Running.Answer(DialogResult.OK)
            host.Editor.AddLayerMenuItem.PerformClick()
            Assert.Equal(count + 1, host.Store.Layers.Count)
            ' The new layer becomes the tree's selection, which is how the test gets hold of it.
            Dim added As NodeGraph = host.Editor.LayersControl.SelectedItem
            host.Editor.HotKeyPanel.NameTextBox.Text = "資料"
            ' The new name is committed by raising OnValidating on the name box after its text is
            ' set.
            Running.Raise(host.Editor.HotKeyPanel.NameTextBox, "OnValidating", New ComponentModel.CancelEventArgs)
            Assert.Equal("資料", added.Title)
            ' Deleting asks for confirmation, and the OK lets it go ahead.
            Running.Answer(DialogResult.OK)
            host.Editor.DeleteLayerMenuItem.PerformClick()
            ' The deleted layer object is gone from the store.
            Assert.DoesNotContain(added, host.Store.Layers.Values)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub TheSaveMenuWritesTheLayerSetToItsFile()
        Using host As TrayHost = Running.Editor()
            ' GetTempFileName creates an empty file, so the save writes over a file that already
            ' exists.
            Dim saved As String = Path.GetTempFileName()
            ' Pointing LayerSetFile at the temp file makes it the save target.
            host.Settings.LayerSetFile = saved
            host.Editor.SaveLayerSetMenuItem.PerformClick()
            ' A fresh SettingsStore reads the file back; LoadFile's result is asserted true.
            Dim again As New SettingsStore
            Assert.True(again.LoadFile(saved))
            ' Equal key sequences show that every layer was written, in the store's order.
            Assert.Equal(host.Store.Layers.Keys, again.Layers.Keys)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub AGateLinkedToAFolderTheLauncherOpenedIsSavedWithoutThatLink()
        Using host As TrayHost = Running.Launcher()
            ' The launcher opens on the first layer, where cell (1, 0) holds the folder chip.
            Dim folder As IconItem = CType(host.Launcher.CurrentState.NodeAt(1, 0), IconItem)
            host.Launcher.CurrentState.Focus = folder
            ' Clicking the focused folder chip expands it and sets its EndPort to a layer built
            ' for that folder, which the Pump below waits for.
            Running.Click(host.Launcher.IconLayer, MouseButtons.Left)
            Assert.True(Running.Pump(Function() folder.EndPort IsNot Nothing))
            ' Escape closes the launcher before the editor is opened.
            host.OnKeyDown(Nothing, Running.Input(key:=InputConstants.KeyEscape))
            Assert.True(Running.Pump(Function() Not host.Launcher.Visible))
            Running.OpenEditor(host)
            ' The gate at (2, 0) is then pointed at the folder's layer through the gate panel.
            Dim gate As GradientShape = CType(Layer(host, 0).NodeAt(2, 0), GradientShape)
            ChooseGateLayer(host, gate, folder.EndPort)
            ' The link is confirmed in memory before saving, so the empty link after reloading
            ' comes from the save.
            Assert.True(Running.Pump(Function() gate.EndPort Is folder.EndPort))
            Dim saved As String = Path.GetTempFileName()
            host.Settings.LayerSetFile = saved
            host.Editor.SaveLayerSetMenuItem.PerformClick()
            Dim again As New SettingsStore
            Assert.True(again.LoadFile(saved))
            ' After reloading, the gate at (2, 0) has no end layer: a link to a layer the launcher
            ' built for a folder is not written to the file.
            Assert.Null(again.Layers.Values(0).NodeAt(2, 0).EndPort)
            host.Editor.Hide()
        End Using
    End Sub

    Private Shared Sub SetWheelRate(ByVal dialog As SettingsForm, ByVal value As Integer)
        ' Setting Value from code does not raise a track bar's Scroll event, so OnScroll is raised
        ' by hand to let the dialog take the new value.
        dialog.MouseWheelZoomBar.Value = value
        Running.Raise(dialog.MouseWheelZoomBar, "OnScroll", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub TheSettingsDialogsOkKeepsItsEditsAndCancelRestoresThem()
        Using host As TrayHost = Running.Editor()
            ' The dialog script is registered before the menu click that shows the dialog.
            Running.WhenShown(Of SettingsForm)(Sub(dialog)
                                                   SetWheelRate(dialog, 9)
                                                   dialog.OKButton.PerformClick()
                                               End Sub)
            host.Editor.GlobalSettingsMenuItem.PerformClick()
            ' The bar's value maps to the rate as value / 20, so 9 gives 0.45.
            Assert.Equal(9 / 20.0, host.Settings.MouseWheelZoomRate)
            Running.WhenShown(Of SettingsForm)(Sub(dialog)
                                                   SetWheelRate(dialog, 3)
                                                   ' Cancel after an edit asks first; the queued OK
                                                   ' confirms, and the edit to 3 is undone.
                                                   Running.Answer(DialogResult.OK)
                                                   dialog.CancelCloseButton.PerformClick()
                                               End Sub)
            host.Editor.GlobalSettingsMenuItem.PerformClick()
            ' The rate is still 0.45, the value kept by the first OK.
            Assert.Equal(9 / 20.0, host.Settings.MouseWheelZoomRate)
            ' A new key guidance pattern is an edit too: Cancel asks before it restores.
            Dim pattern As ShortcutLabel.HintState = host.Settings.TenkeyGuidanceType
            Dim titles As List(Of String) = Nothing
            Running.WhenShown(Of SettingsForm)(Sub(dialog)
                                                   ' Steps to the next pattern and wraps to index 0
                                                   ' after the last, so the choice differs from the
                                                   ' current one whatever that is.
                                                   dialog.TenkeyGuideTypeComboBox.SelectedIndex = (dialog.TenkeyGuideTypeComboBox.SelectedIndex + 1) Mod dialog.TenkeyGuideTypeComboBox.Items.Count
                                                   titles = Running.Answer(DialogResult.OK)
                                                   dialog.CancelCloseButton.PerformClick()
                                               End Sub)
            host.Editor.GlobalSettingsMenuItem.PerformClick()
            ' Exactly one prompt was answered, the cancel confirmation, which shows that changing
            ' the pattern alone counts as an edit.
            Assert.Equal({"全体設定取り消し確認"}, titles)
            ' Confirming the cancel put the original pattern back.
            Assert.Equal(pattern, host.Settings.TenkeyGuidanceType)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub TheSettingsDialogRestoresTheDefaults()
        Using host As TrayHost = Running.Editor()
            ' Cloning and then applying the general defaults gives the expected values without
            ' touching the live settings.
            Dim defaults As AppSettings = host.Settings.Clone()
            defaults.ApplyGeneralDefaults()
            ' Adding 0.25 moves the rate off its default so that the restore can be seen.
            host.Settings.MouseWheelZoomRate = defaults.MouseWheelZoomRate + 0.25
            Dim shown As Integer = 0
            Running.WhenShown(Of SettingsForm)(Sub(dialog)
                                                   ' Restoring the defaults asks first, and the OK lets
                                                   ' it proceed.
                                                   Running.Answer(DialogResult.OK)
                                                   dialog.RestoreDefaultButton.PerformClick()
                                                   ' Read after the restore and before OK; with the /20
                                                   ' scale a default rate of 0.5 would show as 10.
                                                   shown = dialog.MouseWheelZoomBar.Value
                                                   dialog.OKButton.PerformClick()
                                               End Sub)
            host.Editor.GlobalSettingsMenuItem.PerformClick()
            Assert.Equal(defaults.MouseWheelZoomRate, host.Settings.MouseWheelZoomRate)
            ' The bar shows the restored default rate times 20.
            Assert.Equal(CInt(defaults.MouseWheelZoomRate * 20), shown)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub TheChipDefaultsDialogKeepsOkAndRestoresOnCancel()
        Using host As TrayHost = Running.Editor()
            Running.WhenShown(Of TipDefaultForm)(Sub(dialog)
                                                     ' Index 7 of the figure list is the Circle figure,
                                                     ' as the assert below expects.
                                                     dialog.GateFigureComboBox.SelectedIndex = 7
                                                     dialog.OKButton.PerformClick()
                                                 End Sub)
            host.Editor.DefaultSettingsMenuItem.PerformClick()
            ' OK keeps the chosen figure.
            Assert.Equal(AppSettings.GateFigure.Circle, host.Settings.GateChipDefaultFigure)
            Running.WhenShown(Of TipDefaultForm)(Sub(dialog)
                                                     ' Index 0 is a different figure from Circle, so
                                                     ' Cancel has an edit to undo; the queued OK confirms
                                                     ' undoing it.
                                                     dialog.GateFigureComboBox.SelectedIndex = 0
                                                     Running.Answer(DialogResult.OK)
                                                     dialog.CancelCloseButton.PerformClick()
                                                 End Sub)
            host.Editor.DefaultSettingsMenuItem.PerformClick()
            ' The figure is still Circle after the confirmed cancel.
            Assert.Equal(AppSettings.GateFigure.Circle, host.Settings.GateChipDefaultFigure)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub TheChipDefaultsDialogKeepsItsEditsWhenTheCancelPromptIsCancelled()
        Using host As TrayHost = Running.Editor()
            Dim caption As AppSettings.CaptionKind = host.Settings.CaptionDefaultType
            Running.WhenShown(Of TipDefaultForm)(Sub(dialog)
                                                     ' Two edits: figure index 1, and index 2 of the text
                                                     ' kind list, which the assert reads as FullPath.
                                                     dialog.GateFigureComboBox.SelectedIndex = 1
                                                     dialog.TextTipDefaultCreateTextKindComboBox.SelectedIndex = 2
                                                     ' Answering the cancel prompt with Cancel leaves the
                                                     ' dialog open with both edits, so the OK click that
                                                     ' follows saves them.
                                                     Running.Answer(DialogResult.Cancel)
                                                     dialog.CancelCloseButton.PerformClick()
                                                     dialog.OKButton.PerformClick()
                                                 End Sub)
            host.Editor.DefaultSettingsMenuItem.PerformClick()
            ' Figure index 1 is saved as GateFigure value 1.
            Assert.Equal(CType(1, AppSettings.GateFigure), host.Settings.GateChipDefaultFigure)
            Assert.Equal(AppSettings.CaptionKind.FullPath, host.Settings.TextChipDefaultCreateTextType)
            ' The caption default is a separate setting from the text chip kind and keeps its
            ' value.
            Assert.Equal(caption, host.Settings.CaptionDefaultType)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub TheChipDefaultsDialogShowsTheRestoredDefaultsAndCountsThemAsAnEdit()
        Using host As TrayHost = Running.Editor()
            Dim shownWidth As Integer = 0
            Dim titles As List(Of String) = Nothing
            Running.WhenShown(Of TipDefaultForm)(Sub(dialog)
                                                     ' Index 4 is a width of 5 pieces, saved by the OK.
                                                     dialog.TextTipDefaultCreateSizeXPieceCombo.SelectedIndex = 4
                                                     dialog.OKButton.PerformClick()
                                                 End Sub)
            host.Editor.DefaultSettingsMenuItem.PerformClick()
            Running.WhenShown(Of TipDefaultForm)(Sub(dialog)
                                                     ' Two prompts are answered in order: first the
                                                     ' restore, then the cancel.
                                                     titles = Running.Answer(DialogResult.OK, DialogResult.OK)
                                                     dialog.RestoreDefaultButton.PerformClick()
                                                     ' The list index plus one is the piece count, so the
                                                     ' restored default width reads as 2.
                                                     shownWidth = dialog.TextTipDefaultCreateSizeXPieceCombo.SelectedIndex + 1
                                                     dialog.CancelCloseButton.PerformClick()
                                                 End Sub)
            host.Editor.DefaultSettingsMenuItem.PerformClick()
            Assert.Equal(2, shownWidth)
            ' The cancel prompt appears after the restore, so restoring the defaults counts as an
            ' edit that Cancel asks about.
            Assert.Equal({"既定値の設定値の復元確認", "既定の設定取り消し確認"}, titles)
            ' The confirmed cancel undoes the restore, and the width of 5 saved earlier stays.
            Assert.Equal(5, host.Settings.TextChipDefaultCreateSize.Width)
            host.Editor.Hide()
        End Using
    End Sub
    <Fact>
    Public Sub AFileDroppedOnTheCanvasBecomesAChip()
        Using host As TrayHost = Running.Editor()
            ' The drop event's point is (0, 0), yet the chip is expected at (5, 5), the cell of
            ' the pinned element set here.
            host.Editor.IconLayer.CurrentItem.Pinned = New DiagramElement With {.Column = 5, .Row = 5}
            ' A file-drop data object carrying the tutorial's path, with copy both allowed and
            ' chosen.
            Dim drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, {Running.Tutorial}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
            Running.Raise(host.Editor.IconLayer, "OnDragDrop", drop)
            ' The new chip at (5, 5) points at the dropped path.
            Assert.Equal(Running.Tutorial, CType(host.Editor.IconLayer.CurrentItem.NodeAt(5, 5), IconItem).DirectoryPath)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub AHotKeyChosenForALayerIsAssignedToIt()
        Using host As TrayHost = Running.Editor()
            host.Editor.LayersControl.SelectedItem = Layer(host, 1)
            ' Index 3 of the hot key list is the AltDouble trigger, and choosing it for the
            ' selected layer assigns that trigger to the layer's key.
            host.Editor.HotKeyPanel.HotKeyComboBox.SelectedIndex = 3
            Assert.Equal(Layer(host, 1).LayerKey, host.Store.Hotkeys(AppSettings.ShapeKind.AltDouble).LayerKey)
            ' The same layer, chosen through the gate below the first layer's hot key, takes a second one.
            Dim firstKey As TreeNode = host.Editor.LayersControl.NodeEntries.Single(Function(n) n.Value.Trigger = AppSettings.ShapeKind.MiddleButton).Key
            ' Selecting the second layer under that hot key node makes it the layer the hot key
            ' panel edits.
            host.Editor.LayersControl.SelectedNode = firstKey.Nodes.Cast(Of TreeNode).Single(Function(n) n.Tag Is Layer(host, 1))
            ' Index 4 adds a CtrlDouble hot key for the same layer.
            host.Editor.HotKeyPanel.HotKeyComboBox.SelectedIndex = 4
            Assert.Equal(Layer(host, 1).LayerKey, host.Store.Hotkeys(AppSettings.ShapeKind.CtrlDouble).LayerKey)
            ' Two tree entries now carry the second layer as their Tag.
            Assert.Equal(2, host.Editor.LayersControl.NodeEntries.Keys.Where(Function(n) n.Tag Is Layer(host, 1)).Count())
            host.Editor.Hide()
        End Using
    End Sub
    <Fact>
    Public Sub TheScrollBarsPanAndTheWheelOverTheCanvasZoomsTheEditor()
        Using host As TrayHost = Running.Editor()
            Dim bar As HScrollBar = host.Editor.HorizontalScrollBar
            ' Five steps above Minimum, with OnScroll raised by hand, should give a PanX of
            ' exactly that value.
            bar.Value = bar.Minimum + 5
            Running.Raise(bar, "OnScroll", New ScrollEventArgs(ScrollEventType.SmallIncrement, bar.Value))
            Assert.Equal(bar.Minimum + 5, host.Editor.IconLayer.PanX)
            Dim panel As Control = host.Editor.BackgroundPanel
            ' The cursor is put over the middle of the background panel, since the wheel here is
            ' given no target control.
            Cursor.Position = panel.PointToScreen(New Point(panel.Width \ 2, panel.Height \ 2))
            Dim scale As Double = host.Editor.IconLayer.CurrentItem.Scale
            ' A negative delta, one notch toward the user, zooms in, so Scale grows.
            Running.Wheel(-120)
            Assert.True(host.Editor.IconLayer.CurrentItem.Scale > scale)
            host.Editor.Hide()
        End Using
    End Sub
    <Fact>
    Public Sub AChipDraggedOnTheCanvasMovesToTheCellItIsDroppedOn()
        Using host As TrayHost = Running.Editor()
            Dim folder As IconItem = ShownFolder(host)
            ' Down on the folder's cell, a move to (3, 2) with the button held, then an up there
            ' make a drag.
            Mouse(host, "OnMouseDown", MouseButtons.Left, 1, 0)
            Mouse(host, "OnMouseMove", MouseButtons.Left, 3, 2)
            Mouse(host, "OnMouseUp", MouseButtons.Left, 3, 2)
            ' The same chip object is at the new cell and the old cell is empty, so the drag moved
            ' it rather than copying it.
            Assert.Same(folder, Layer(host, 0).NodeAt(3, 2))
            Assert.False(Layer(host, 0).HasNodeAt(1, 0))
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub TheChipMenuCopiesCutsPastesAndDeletes()
        Using host As TrayHost = Running.Editor()
            Dim folder As IconItem = ShownFolder(host)
            ' A right button up on the chip opens its menu with the chip selected, so Copy acts on
            ' it.
            Mouse(host, "OnMouseUp", MouseButtons.Right, 1, 0)
            host.Editor.CopyMenuItem.PerformClick()
            ' OpenCellMenu drops the selection first, so Paste goes to the empty cell (4, 4).
            OpenCellMenu(host, 4, 4)
            host.Editor.PasteMenuItem.PerformClick()
            ' Copy leaves the original object at (1, 0), and the pasted chip has the same path.
            Assert.Same(folder, Layer(host, 0).NodeAt(1, 0))
            Assert.Equal(folder.DirectoryPath, CType(Layer(host, 0).NodeAt(4, 4), IconItem).DirectoryPath)

            Mouse(host, "OnMouseUp", MouseButtons.Right, 1, 0)
            ' Cut, then paste on (5, 5).
            host.Editor.CutMenuItem.PerformClick()
            OpenCellMenu(host, 5, 5)
            host.Editor.PasteMenuItem.PerformClick()
            ' The cut chip comes back as the same object at (5, 5), and (1, 0) is left empty.
            Assert.Same(folder, Layer(host, 0).NodeAt(5, 5))
            Assert.False(Layer(host, 0).HasNodeAt(1, 0))

            Mouse(host, "OnMouseUp", MouseButtons.Right, 4, 4)
            ' Deleting asks for confirmation, and the OK lets it go ahead.
            Running.Answer(DialogResult.OK)
            host.Editor.DeleteChipMenuItem.PerformClick()
            Assert.False(Layer(host, 0).HasNodeAt(4, 4))
            ' The deleted chip leaves the selection, so a right click on an empty cell opens its menu.
            Mouse(host, "OnMouseUp", MouseButtons.Right, 6, 6)
            ' The right button up on an empty cell showed this menu.
            Assert.True(host.Editor.LeftClickMenu.Visible)
            ' Closing the menu keeps it from staying open once the test ends.
            host.Editor.LeftClickMenu.Close()
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub ATextChipTakesItsTextAndBindsToTheChipClickedInRelationMode()
        Using host As TrayHost = Running.Editor()
            Dim folder As IconItem = ShownFolder(host)
            OpenCellMenu(host, 4, 4)
            ' The text chip is made at the cell the menu was opened on.
            host.Editor.TextTipMenuItem.PerformClick()
            Dim text As TextOverlay = CType(Layer(host, 0).NodeAt(4, 4), TextOverlay)
            ' The chip's content follows as soon as the panel's text changes, with no validation
            ' event raised.
            host.Editor.TextTipPanel.TextBox.Text = "メモ"
            Assert.Equal("メモ", text.Content)
            ' In relation mode, the next left button up on a chip binds the text chip to it.
            host.Editor.TextTipPanel.RelationSelectCheck.Checked = True
            ' The pointer moves over the folder's cell before the up, as in the start-position
            ' test.
            Mouse(host, "OnMouseMove", MouseButtons.None, 1, 0)
            Mouse(host, "OnMouseUp", MouseButtons.Left, 1, 0)
            ' The binding goes both ways: each chip's Label refers to the other.
            Assert.Same(folder, text.Label)
            Assert.Same(text, folder.Label)
            OpenCellMenu(host, 5, 5)
            host.Editor.TextTipMenuItem.PerformClick()
            ' The second text chip's panel shows no related chip, so the first chip's binding does
            ' not carry over.
            Assert.Equal("", host.Editor.TextTipPanel.RelationTipLabel.Text)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub TheFilePanelEditsTheClickedChip()
        Using host As TrayHost = Running.Editor()
            Dim folder As IconItem = ShownFolder(host)
            ' Clicking the folder opens the file panel for it.
            ClickCell(host, 1, 0)
            host.Editor.IconTipPanel.CaptionTextBox.Text = "資料"
            ' The caption is taken on OnValidated and becomes the folder's display name.
            Running.Raise(host.Editor.IconTipPanel.CaptionTextBox, "OnValidated", EventArgs.Empty)
            Assert.Equal("資料", folder.DisplayName)
            ' Choosing the same program again keeps a file chip a file.
            Dim file As New IconItem(Running.Tutorial)
            ' A file chip for the tutorial file at (4, 4).
            Layer(host, 0).PlaceNode(file, 4, 4)
            ClickCell(host, 4, 4)
            ' OK answers the dialog the program button opens.
            Running.Answer(DialogResult.OK)
            host.Editor.IconTipPanel.CallFileExeButton.PerformClick()
            Assert.Equal(Running.Tutorial, file.DirectoryPath)
            ' The chip keeps the tutorial path and stays a file rather than turning into a folder.
            Assert.False(file.IsFolder)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub TheStartPositionModeTakesTheClickedChipsCell()
        Using host As TrayHost = Running.Editor()
            ' Single requires the tutorial store to hold exactly one hot key.
            Dim hotKey As ShortcutLabel = host.Store.Hotkeys.Values.Single()
            ' Selecting that hot key's tree node makes the hot key panel edit it.
            host.Editor.LayersControl.SelectedNode = host.Editor.LayersControl.NodeEntries.Single(Function(n) n.Value Is hotKey).Key
            ' The gate's cell (2, 0) is put on screen so that Mouse can find a pixel over it.
            host.Editor.ShowChip(Layer(host, 0).NodeAt(2, 0))
            ' In start-position mode, the next left button up on a chip sets the hot key's start
            ' cell.
            host.Editor.HotKeyPanel.StartPositionCheckBox.Checked = True
            Mouse(host, "OnMouseMove", MouseButtons.None, 2, 0)
            Mouse(host, "OnMouseUp", MouseButtons.Left, 2, 0)
            ' The hot key's Location becomes the clicked cell (2, 0).
            Assert.Equal(New Point(2, 0), hotKey.Location)
            ' The mode switches itself off after one pick.
            Assert.False(host.Editor.HotKeyPanel.IsStartPositionSelectMode)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub ANewLayerSetReplacesTheLauncherLayersAndTakesTheChosenFile()
        Using host As TrayHost = Running.Editor()
            ' A unique path in the temp folder with no file there yet.
            Dim chosen As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".lys")
            ' Preset as the save dialog's file name, so the OK that answers that dialog chooses
            ' it.
            host.Editor.LayerSetSaveDialog.FileName = chosen
            ' Two OKs are queued for the prompts the new-set command raises.
            Running.Answer(DialogResult.OK, DialogResult.OK)
            host.Editor.NewLayerSetMenuItem.PerformClick()
            Assert.Equal(chosen, host.Settings.LayerSetFile)
            ' The new set holds exactly one layer.
            Assert.Equal(1, host.Store.Layers.Count)
            ' The launcher now shows the new set's first layer, not a layer of the old set.
            Assert.Same(host.Store.FirstLayer, host.Launcher.CurrentState)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub OpeningALayerSetLoadsItAndAnUnreadableOneShowsTheError()
        Using host As TrayHost = Running.Editor()
            ' An XML text that is never closed, so reading it fails; it is written in the working
            ' folder.
            File.WriteAllText("Broken.lys", "<root><layers>")
            host.Settings.LayerSetFile = Path.GetFullPath("Broken.lys")
            ' Three answers are queued, and the last title collected is the load error's.
            Dim titles As List(Of String) = Running.Answer(DialogResult.OK, DialogResult.OK, DialogResult.OK)
            host.Editor.OpenLayerSetMenuItem.PerformClick()
            ' The error is the last prompt shown.
            Assert.Equal("ﾚｲﾔｰｾｯﾄの読み込み", titles.Last())
            ' A failed load leaves LayerSetFile pointing at the broken file.
            Assert.Equal(Path.GetFullPath("Broken.lys"), host.Settings.LayerSetFile)

            ' A copy of the tutorial file under a new name, which does load.
            File.Copy(Running.Tutorial, "Opened.lys", True)
            host.Settings.LayerSetFile = Path.GetFullPath("Opened.lys")
            Running.Answer(DialogResult.OK, DialogResult.OK)
            host.Editor.OpenLayerSetMenuItem.PerformClick()
            ' Only the file name is compared, after the load has set LayerSetFile to the opened
            ' file.
            Assert.Equal("Opened.lys", Path.GetFileName(host.Settings.LayerSetFile))
            ' The launcher is moved to the loaded set's first layer.
            Assert.Same(host.Store.FirstLayer, host.Launcher.CurrentState)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheEditorSavesTheLayerSetAndSettingsForTheNextStart()
        Using host As TrayHost = Running.Editor()
            ' With the second layer selected, the added layer makes the store differ from the
            ' tutorial file.
            host.Editor.LayersControl.SelectedItem = Layer(host, 1)
            Running.Answer(DialogResult.OK)
            ' The OK accepts the name prompt of the added layer.
            host.Editor.AddLayerMenuItem.PerformClick()
            ' Set on the live settings only, so the value can later be found only in what closing
            ' saved.
            host.Settings.MouseWheelZoomRate = 0.7
            ' Closing is what saves both the layer set and the settings.
            host.Editor.Close()
            Assert.True(Running.Pump(Function() Not host.Editor.Visible))
            Dim again As New SettingsStore
            ' The layer set file read back holds the same keys, the added layer included.
            Assert.True(again.LoadFile(host.Settings.LayerSetFile))
            Assert.Equal(host.Store.Layers.Keys, again.Layers.Keys)
            ' A new AppSettings instance reads the saved rate of 0.7.
            Assert.Equal(0.7, New AppSettings().MouseWheelZoomRate)
        End Using
    End Sub

    <Fact>
    Public Sub TheEditorClosedAndOpenedAgainFromTheTrayShowsItsCanvas()
        Using host As TrayHost = Running.Editor()
            host.Editor.Close()
            Assert.True(Running.Pump(Function() Not host.Editor.Visible))
            ' OpenEditor's result is asserted true, and after reopening the canvas control is
            ' visible again.
            Assert.True(Running.OpenEditor(host))
            ' The reopened editor shows its canvas.
            Assert.True(host.Editor.IconLayer.Visible)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub FractionalFontSizesSavedUnderADecimalCommaLoadBackTheSame()
        ' The thread's culture is kept and put back in Finally, so later tests on this thread run
        ' under their usual culture.
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Try
            ' de-DE writes decimals with a comma, so 10.5 reads "10,5" under it; the test checks
            ' that fractional sizes survive a save and a load under that culture.
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            Using host As TrayHost = Running.Editor()
                host.Settings.CaptionFont = New Font(host.Settings.CaptionFont.FontFamily, 10.5F, FontStyle.Bold)
                ' Cell (0, 1) of the first layer holds a text chip; the cast throws if it holds
                ' another kind.
                Dim text As TextOverlay = CType(Layer(host, 0).NodeAt(0, 1), TextOverlay)
                text.TextFont = New Font(text.TextFont.FontFamily, 12.5F)
                host.Editor.Close()
                Assert.True(Running.Pump(Function() Not host.Editor.Visible))
                ' A new AppSettings reads what closing saved; both the size 10.5 and the bold
                ' style must come back.
                Dim font As Font = New AppSettings().CaptionFont
                Assert.Equal(10.5F, font.Size)
                Assert.Equal(FontStyle.Bold, font.Style)
                Dim again As New SettingsStore
                Assert.True(again.LoadFile(host.Settings.LayerSetFile))
                ' The text chip's font size comes back as 12.5 from the saved layer set.
                Assert.Equal(12.5F, CType(again.Layers.Values(0).NodeAt(0, 1), TextOverlay).TextFont.Size)
            End Using
        Finally
            ' Runs even when an assert fails, so the culture is always restored.
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub
End Class
