<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Starts the program as Launcher does, with its settings in a folder of its own.</summary>
Public Class Running
    Public Shared Function Start(Optional ByVal layerSet As String = Nothing) As TrayHost
        Dim appData As String = Path.Combine(Path.GetTempPath(), "AppLayoutTests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(appData)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", appData)
        Environment.SetEnvironmentVariable("APPDATA", appData)
        Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        ' The first run reads the layer set from the relative path AppSettings names.
        If File.Exists("Tutorial\FirstTutorial.lys") Then File.Delete("Tutorial\FirstTutorial.lys")
        If layerSet IsNot Nothing Then File.Copy(layerSet, "Tutorial\FirstTutorial.lys")
        Dim host As New TrayHost
        host.Start()
        Return host
    End Function

    ''' <summary>Runs the message loop until the condition holds or three seconds pass.</summary>
    Public Shared Function Pump(ByVal condition As Func(Of Boolean)) As Boolean
        Dim until As Date = Date.Now.AddSeconds(3)
        Do Until condition() OrElse Date.Now > until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    ''' <summary>Runs a control's protected On… method, as Windows Forms does for the window's messages.</summary>
    Public Shared Sub Raise(ByVal target As Control, ByVal name As String, ByVal e As EventArgs)
        target.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    ''' <summary>A click on a form, as Windows Forms raises it from the window's mouse messages.</summary>
    Public Shared Sub Click(ByVal form As Form, ByVal button As MouseButtons)
        Dim e As New MouseEventArgs(button, 1, form.Width \ 2, form.Height \ 2, 0)
        For Each name As String In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            Raise(form, name, e)
        Next
    End Sub

    ''' <summary>A typed character on a form.</summary>
    Public Shared Sub Type(ByVal form As Form, ByVal key As Char)
        Raise(form, "OnKeyPress", New KeyPressEventArgs(key))
    End Sub

    ''' <summary>Input as the global capture reports it.</summary>
    Public Shared Function Input(Optional ByVal button As priterex.capture.MouseCapture.MouseButtons = 0, Optional ByVal key As Integer = 0, Optional ByVal delta As Integer = 0, Optional ByVal x As Integer = 0, Optional ByVal y As Integer = 0) As priterex.capture.MouseCapture.MouseCaptureEventArgs
        Return New priterex.capture.MouseCapture.MouseCaptureEventArgs With {.Button = button, .KeyCode = key, .Delta = delta, .X = x, .Y = y}
    End Function

    ''' <summary>Starts the program on the tutorial and opens the launcher with its middle-button hot key.</summary>
    Public Shared Function Launcher() As TrayHost
        Dim host As TrayHost = Start(Tutorial)
        host.OnMouseDown(Nothing, Input(priterex.capture.MouseCapture.MouseButtons.Middle))
        Pump(Function() host.Launcher.Visible AndAlso host.Launcher.CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.None)
        Return host
    End Function

    ''' <summary>Answers the next modal dialog (a message box, an input box) as a user would.</summary>
    Public Shared Sub Answer(ByVal result As DialogResult)
        Dim known As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso Not known.Contains(f))
                                   If dialog Is Nothing Then Return
                                   timer.Stop()
                                   dialog.DialogResult = result
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Acts on a dialog of type T once it shows, as a user would.</summary>
    Public Shared Sub WhenShown(Of T As Form)(ByVal act As Action(Of T))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible)
                                   If dialog Is Nothing Then Return
                                   timer.Stop()
                                   act(dialog)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>Starts the program on the tutorial and opens the editor from the tray.</summary>
    Public Shared Function Editor() As TrayHost
        Dim host As TrayHost = Start(Tutorial)
        host.Tray.ContextMenuStrip.Items(0).PerformClick()
        Pump(Function() host.Editor.Visible AndAlso host.Editor.IconLayer.Visible)
        Return host
    End Function

    ''' <summary>The tutorial layer set the program ships.</summary>
    Public Shared ReadOnly Property Tutorial As String
        Get
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tutorial", "FirstTutorial.lys")
        End Get
    End Property
End Class
