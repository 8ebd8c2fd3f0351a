''' <summary>
''' Each test starts the program through Running.Start, which gives the run a settings folder of its
''' own, and checks what TrayHost leaves behind: the tray icon, the shared settings, the loaded
''' layer set and its hot keys, the two tray menu entries, and a save-and-load round trip of the
''' layer set. Tests that need layers pass Running.Tutorial; the rest start with no layer set.
''' </summary>
Public Class ProgramTests
    <Fact>
    Public Sub StartLoadsTheLayerSetAndPutsUpTheTray()
        Using host As TrayHost = Running.Start(Running.Tutorial)
            Assert.True(host.Tray.Visible)
            Assert.Same(host.Settings, MainFormBase.App)
            Assert.Equal(2, host.Store.Layers.Count)
            Assert.True(host.Store.Hotkeys.ContainsKey(AppSettings.ShapeKind.MiddleButton))
        End Using
    End Sub

    <Fact>
    Public Sub AnUnreadableSettingFileStartsOnTheDefaults()
        Using host As TrayHost = Running.Start()
            ' Malformed XML is written over the settings file after start-up. Running.Answer
            ' starts its timer before the next AppSettings constructor runs, so the modal error
            ' box that the constructor raises is answered with OK. The test then expects exactly
            ' that one title and the default zoom rate of 0.1.
            File.WriteAllText("Prospector/setting.xml", "<root><control>")
            Dim titles As List(Of String) = Running.Answer(DialogResult.OK)
            Dim settings As New AppSettings
            Assert.Equal({"設定取得エラー"}, titles)
            Assert.Equal(0.1, settings.MouseWheelZoomRate)
        End Using
    End Sub

    <Fact>
    Public Sub TheTrayMenuExitRaisesExit()
        Using host As TrayHost = Running.Start()
            Dim exited As Boolean = False
            AddHandler host.Exit, Sub() exited = True
            ' Items(1) is the second tray entry, which TrayHost.Start wires to raise Exit.
            ' Items(0) opens the editor.
            host.Tray.ContextMenuStrip.Items(1).PerformClick()
            Assert.True(exited)
        End Using
    End Sub

    <Fact>
    Public Sub TheTrayMenuOpensTheEditorOnTheLoadedLayerSet()
        Using host As TrayHost = Running.Start(Running.Tutorial)
            Running.OpenEditor(host)
            Assert.True(host.Editor.Visible)
            Assert.Same(host.Store, host.Editor.LayerSetDocument)
            ' The editor's current layer must be one of the store's own layer objects, not a copy.
            Assert.True(host.Store.Layers.Values.Contains(host.Editor.IconLayer.CurrentItem))
            host.Editor.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub ALayerSetSavedLoadsBackTheSame()
        Dim store As New SettingsStore
        ' Only the side effects are needed here: the settings folder and the shared settings that
        ' TrayHost.Start assigns.
        Running.Start()
        Assert.True(store.LoadFile(Running.Tutorial))
        Dim copy As String = Path.GetTempFileName()
        store.SaveFile(copy)
        Dim again As New SettingsStore
        Assert.True(again.LoadFile(copy))
        Assert.Equal(store.Layers.Keys, again.Layers.Keys)
        ' The two loads are compared layer by layer on item counts, in key order.
        Assert.Equal(store.Layers.Values.Select(Function(l) l.Count), again.Layers.Values.Select(Function(l) l.Count))
        Assert.Equal(store.Hotkeys.Keys, again.Hotkeys.Keys)
    End Sub
End Class
