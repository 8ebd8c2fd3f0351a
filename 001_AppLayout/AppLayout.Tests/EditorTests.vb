Public Class EditorTests
    Private Shared Function Layer(ByVal host As TrayHost, ByVal index As Integer) As NodeGraph
        Return host.Store.Layers.Values(index)
    End Function

    <Fact>
    Public Sub SelectingALayerInTheTreeShowsIt()
        Using host As TrayHost = Running.Editor()
            host.Editor.LayersControl.SelectedItem = Layer(host, 1)
            Assert.Same(Layer(host, 1), host.Editor.IconLayer.CurrentItem)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub TheEmptyCellMenuMakesAGateChip()
        Using host As TrayHost = Running.Editor()
            Dim gates As Integer = Layer(host, 0).Values.OfType(Of GradientShape).Count
            host.Editor.GateTipMenuItem.PerformClick()
            Assert.Equal(gates + 1, Layer(host, 0).Values.OfType(Of GradientShape).Count)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub TheGatePanelLinksAGateToTheChosenLayer()
        Using host As TrayHost = Running.Editor()
            Dim gate As New GradientShape
            Layer(host, 0).PlaceNode(gate, 6, 6)
            host.Editor.LayersControl.SelectedItem = Layer(host, 0)
            host.Editor.IconLayer.CurrentItem.Focus = gate
            host.Editor.LinkGateTipPanel.CurrentItem = host.Editor.IconLayer.CurrentItem
            host.Editor.LinkGateTipPanel.ItemsByName = host.Store.Layers
            host.Editor.LinkGateTipPanel.PrepareLayout()
            host.Editor.LinkGateTipPanel.Controls.OfType(Of ComboBox).Single().SelectedItem = Layer(host, 1)
            Assert.True(Running.Pump(Function() gate.EndPort Is Layer(host, 1)))
            Assert.True(Layer(host, 1).HasNodeAt(6, 6))
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub AddingALayerAsksItsNameAndPutsItInTheSet()
        Using host As TrayHost = Running.Editor()
            Dim count As Integer = host.Store.Layers.Count
            Running.Answer(DialogResult.OK)
            host.Editor.AddLayerMenuItem.PerformClick()
            Assert.Equal(count + 1, host.Store.Layers.Count)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub TheSaveMenuWritesTheLayerSetToItsFile()
        Using host As TrayHost = Running.Editor()
            Dim saved As String = Path.GetTempFileName()
            host.Settings.LayerSetFile = saved
            host.Editor.SaveLayerSetMenuItem.PerformClick()
            Dim again As New SettingsStore
            Assert.True(again.LoadFile(saved))
            Assert.Equal(host.Store.Layers.Keys, again.Layers.Keys)
            host.Editor.Hide()
        End Using
    End Sub

    Private Shared Sub SetWheelRate(ByVal dialog As SettingsForm, ByVal value As Integer)
        dialog.ValueSlider2.Value = value
        Running.Raise(dialog.ValueSlider2, "OnScroll", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub TheSettingsDialogsOkKeepsItsEditsAndCancelRestoresThem()
        Using host As TrayHost = Running.Editor()
            Running.WhenShown(Of SettingsForm)(Sub(dialog)
                                                   SetWheelRate(dialog, 9)
                                                   dialog.ActionButton8.PerformClick()
                                               End Sub)
            host.Editor.GlobalSettingsMenuItem.PerformClick()
            Assert.Equal(9 / 20.0, host.Settings.MouseWheelZoomRate)
            Running.WhenShown(Of SettingsForm)(Sub(dialog)
                                                   SetWheelRate(dialog, 3)
                                                   Running.Answer(DialogResult.OK)
                                                   dialog.ActionButton7.PerformClick()
                                               End Sub)
            host.Editor.GlobalSettingsMenuItem.PerformClick()
            Assert.Equal(9 / 20.0, host.Settings.MouseWheelZoomRate)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub TheSettingsDialogRestoresTheDefaults()
        Using host As TrayHost = Running.Editor()
            Dim defaults As AppSettings = host.Settings.Clone()
            defaults.ApplyGeneralDefaults()
            host.Settings.MouseWheelZoomRate = defaults.MouseWheelZoomRate + 0.25
            Running.WhenShown(Of SettingsForm)(Sub(dialog)
                                                   Running.Answer(DialogResult.OK)
                                                   dialog.ActionButton9.PerformClick()
                                                   dialog.ActionButton8.PerformClick()
                                               End Sub)
            host.Editor.GlobalSettingsMenuItem.PerformClick()
            Assert.Equal(defaults.MouseWheelZoomRate, host.Settings.MouseWheelZoomRate)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub TheChipDefaultsDialogKeepsOkAndRestoresOnCancel()
        Using host As TrayHost = Running.Editor()
            Running.WhenShown(Of TipDefaultForm)(Sub(dialog)
                                                     dialog.GateFigureComboBox.SelectedIndex = 7
                                                     dialog.OKButton.PerformClick()
                                                 End Sub)
            host.Editor.DefaultSettingsMenuItem.PerformClick()
            Assert.Equal(AppSettings.GateFigure.Circle, host.Settings.GateChipDefaultFigure)
            Running.WhenShown(Of TipDefaultForm)(Sub(dialog)
                                                     dialog.GateFigureComboBox.SelectedIndex = 0
                                                     Running.Answer(DialogResult.OK)
                                                     dialog.CancelCloseButton.PerformClick()
                                                 End Sub)
            host.Editor.DefaultSettingsMenuItem.PerformClick()
            Assert.Equal(AppSettings.GateFigure.Circle, host.Settings.GateChipDefaultFigure)
            host.Editor.Hide()
        End Using
    End Sub
    <Fact>
    Public Sub AFileDroppedOnTheCanvasBecomesAChip()
        Using host As TrayHost = Running.Editor()
            host.Editor.IconLayer.CurrentItem.Pinned = New DiagramElement With {.Column = 5, .Row = 5}
            Dim drop As New DragEventArgs(New DataObject(DataFormats.FileDrop, {Running.Tutorial}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
            Running.Raise(host.Editor.IconLayer, "OnDragDrop", drop)
            Assert.Equal(Running.Tutorial, CType(host.Editor.IconLayer.CurrentItem.NodeAt(5, 5), IconItem).DirectoryPath)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub AHotKeyChosenForALayerIsAssignedToIt()
        Using host As TrayHost = Running.Editor()
            host.Editor.LayersControl.SelectedItem = Layer(host, 1)
            host.Editor.HotKeyPanel.HotKeyComboBox.SelectedIndex = 3
            Assert.Equal(Layer(host, 1).Caption, host.Store.Hotkeys(AppSettings.ShapeKind.AltDouble).Caption)
            host.Editor.Hide()
        End Using
    End Sub
    <Fact>
    Public Sub TheWheelOverTheCanvasZoomsTheEditor()
        Using host As TrayHost = Running.Editor()
            Dim panel As Control = host.Editor.BackgroundPanel
            Cursor.Position = panel.PointToScreen(New Point(panel.Width \ 2, panel.Height \ 2))
            Dim scale As Double = host.Editor.IconLayer.CurrentItem.Scale
            host.OnMouseWheel(Nothing, Running.Input(delta:=120))
            Assert.NotEqual(scale, host.Editor.IconLayer.CurrentItem.Scale)
            host.Editor.Hide()
        End Using
    End Sub
    <Fact>
    Public Sub ANewLayerSetReplacesTheLauncherLayersAndTakesTheChosenFile()
        Using host As TrayHost = Running.Editor()
            Dim chosen As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".lys")
            host.Editor.LayerSetSaveDialog.FileName = chosen
            Running.Answer(DialogResult.OK, DialogResult.OK)
            host.Editor.NewLayerSetMenuItem.PerformClick()
            Assert.Equal(chosen, host.Settings.LayerSetFile)
            Assert.Equal(1, host.Store.Layers.Count)
            Assert.Same(host.Store.FirstLayer, host.Launcher.CurrentState)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub OpeningALayerSetLoadsItAndAnUnreadableOneShowsTheError()
        Using host As TrayHost = Running.Editor()
            File.WriteAllText("Broken.lys", "<root><layers>")
            host.Settings.LayerSetFile = Path.GetFullPath("Broken.lys")
            Dim titles As List(Of String) = Running.Answer(DialogResult.OK, DialogResult.OK, DialogResult.OK)
            host.Editor.OpenLayerSetMenuItem.PerformClick()
            Assert.Equal("ﾚｲﾔｰｾｯﾄの読み込み", titles.Last())
            Assert.Equal(Path.GetFullPath("Broken.lys"), host.Settings.LayerSetFile)

            File.Copy(Running.Tutorial, "Opened.lys", True)
            host.Settings.LayerSetFile = Path.GetFullPath("Opened.lys")
            Running.Answer(DialogResult.OK, DialogResult.OK)
            host.Editor.OpenLayerSetMenuItem.PerformClick()
            Assert.Equal("Opened.lys", Path.GetFileName(host.Settings.LayerSetFile))
            Assert.Same(host.Store.FirstLayer, host.Launcher.CurrentState)
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheEditorSavesTheLayerSetAndSettingsForTheNextStart()
        Using host As TrayHost = Running.Editor()
            host.Editor.LayersControl.SelectedItem = Layer(host, 1)
            Running.Answer(DialogResult.OK)
            host.Editor.AddLayerMenuItem.PerformClick()
            host.Settings.MouseWheelZoomRate = 0.7
            host.Editor.Close()
            Assert.True(Running.Pump(Function() Not host.Editor.Visible))
            Dim again As New SettingsStore
            Assert.True(again.LoadFile(host.Settings.LayerSetFile))
            Assert.Equal(host.Store.Layers.Keys, again.Layers.Keys)
            Assert.Equal(0.7, New AppSettings().MouseWheelZoomRate)
        End Using
    End Sub
End Class
