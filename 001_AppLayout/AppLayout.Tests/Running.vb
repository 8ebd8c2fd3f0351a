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

    ''' <summary>The tutorial layer set the program ships.</summary>
    Public Shared ReadOnly Property Tutorial As String
        Get
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Tutorial", "FirstTutorial.lys")
        End Get
    End Property
End Class
