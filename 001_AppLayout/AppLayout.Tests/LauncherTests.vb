Public Class LauncherTests
    <Fact>
    Public Sub TheMiddleButtonOpensTheLauncherOnTheHotKeysLayer()
        Using host As TrayHost = Running.Start(Running.Tutorial)
            host.OnTrigger(AppSettings.ShapeKind.MiddleButton)
            Application.DoEvents()
            Assert.True(host.Launcher.Visible)
            Assert.Same(host.Store.Layers("20260101000000"), host.Launcher.CurrentState)
        End Using
    End Sub
End Class
