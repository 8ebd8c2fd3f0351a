<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Starts the program as Launcher does, with its settings in a folder of its own.</summary>
Public Class Running
    Public Shared Function Start(Optional ByVal layerSet As String = Nothing) As TrayHost
        Dim appData As String = Path.Combine(Path.GetTempPath(), "AppLayoutTests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(appData, "Tutorial"))
        Directory.CreateDirectory(Path.Combine(appData, "Prospector"))
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", appData)
        Environment.SetEnvironmentVariable("APPDATA", appData)
        ' Mono takes the code's backslash paths as literal names and XmlDocument.Load reads them with
        ' slashes, so links join the two, as 001_AppLayout/start does. The settings link is dangling
        ' until the first save, so a first run finds no file.
        Directory.SetCurrentDirectory(appData)
        If layerSet IsNot Nothing Then File.Copy(layerSet, "Tutorial/FirstTutorial.lys")
        Process.Start("ln", "-s Tutorial/FirstTutorial.lys 'Tutorial\FirstTutorial.lys'").WaitForExit()
        Process.Start("ln", "-s '" & appData & "\Prospector\setting.xml' '" & appData & "/Prospector/setting.xml'").WaitForExit()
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
    Public Shared Function Input(Optional ByVal button As priterex.capture.MouseCapture.MouseButtons = 0, Optional ByVal key As Integer = 0, Optional ByVal x As Integer = 0, Optional ByVal y As Integer = 0) As priterex.capture.MouseCapture.MouseCaptureEventArgs
        Return New priterex.capture.MouseCapture.MouseCaptureEventArgs With {.Button = button, .KeyCode = key, .X = x, .Y = y}
    End Function

    ''' <summary>Presses and releases a key on the X display, where the global capture's poll sees it.</summary>
    Public Shared Sub Press(ByVal key As String)
        Process.Start("xdotool", "keydown " & key & " sleep 0.1 keyup " & key)
    End Sub

    ''' <summary>
    ''' A wheel notch as the message loop delivers it: a WM_MOUSEWHEEL through the message filters,
    ''' the global capture's among them, then to the window it was turned over, if any.
    ''' </summary>
    Public Shared Sub Wheel(ByVal delta As Integer, Optional ByVal target As Control = Nothing)
        Dim m As Message = Message.Create(IntPtr.Zero, &H20A, New IntPtr(delta << 16), IntPtr.Zero)
        If Not Application.FilterMessage(m) AndAlso target IsNot Nothing Then target.WindowTarget.OnMessage(m)
    End Sub

    ''' <summary>Starts the program on the tutorial, runs the step given, and opens the launcher with its middle-button hot key.</summary>
    Public Shared Function Launcher(Optional ByVal before As Action(Of TrayHost) = Nothing) As TrayHost
        Dim host As TrayHost = Start(Tutorial)
        If before IsNot Nothing Then before(host)
        host.OnMouseDown(Nothing, Input(priterex.capture.MouseCapture.MouseButtons.Middle))
        Pump(Function() host.Launcher.Visible AndAlso host.Launcher.CurrentEffect.CurrentZoom = DisplaySettings.ZoomLevel.None AndAlso Form.ActiveForm IsNot Nothing)
        Return host
    End Function

    ''' <summary>Answers the next modal dialogs (message boxes, input boxes, file dialogs) in turn as a user would, and returns their titles.</summary>
    Public Shared Function Answer(ByVal ParamArray results As DialogResult()) As List(Of String)
        Dim known As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        Dim titles As New List(Of String)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso Not known.Contains(f))
                                   If dialog Is Nothing Then Return
                                   known.Add(dialog)
                                   titles.Add(dialog.Text)
                                   If titles.Count = results.Length Then timer.Stop()
                                   ' A file dialog takes the chosen name only through its own accept button.
                                   If results(titles.Count - 1) = DialogResult.OK AndAlso dialog.AcceptButton IsNot Nothing AndAlso dialog.AcceptButton IsNot dialog.CancelButton Then
                                       dialog.AcceptButton.PerformClick()
                                   Else
                                       dialog.DialogResult = results(titles.Count - 1)
                                   End If
                               End Sub
        timer.Start()
        Return titles
    End Function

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

    ''' <summary>
    ''' Starts the program on the tutorial, opens the editor from the tray and waits until the window
    ''' manager has made it the active window, as MainFormBase.OnMouseWheel requires.
    ''' </summary>
    Public Shared Function Editor() As TrayHost
        Dim host As TrayHost = Start(Tutorial)
        OpenEditor(host)
        Pump(Function() Form.ActiveForm Is host.Editor)
        Return host
    End Function

    ''' <summary>
    ''' Opens the editor from the tray, or by the step given, and runs the message loop until its canvas
    ''' has painted, which lays out the layers that clicks on the canvas are mapped through. False if
    ''' it never painted.
    ''' </summary>
    Public Shared Function OpenEditor(ByVal host As TrayHost, Optional ByVal open As Action = Nothing) As Boolean
        Dim painted As Boolean = False
        AddHandler host.Editor.IconLayer.Paint, Sub() painted = True
        If open Is Nothing Then host.Tray.ContextMenuStrip.Items(0).PerformClick() Else open()
        Return Pump(Function() host.Editor.Visible AndAlso painted)
    End Function

    ''' <summary>The tutorial layer set the program ships.</summary>
    Public Shared ReadOnly Property Tutorial As String
        Get
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tutorial", "FirstTutorial.lys")
        End Get
    End Property
End Class
