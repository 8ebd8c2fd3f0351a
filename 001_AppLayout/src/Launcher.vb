' Runs one tray-hosted instance at a time: a named mutex taken without waiting makes a second
' launch return at once.
Imports System.Threading

Public Class Launcher
    Private Shared WithEvents _logicCore As TrayHost

    <STAThread()> _
    Public Shared Sub Main()
        Dim singleInstance As New Threading.Mutex(False, "priterex.zlauncher")
        Dim bLock As Boolean = singleInstance.WaitOne(0, False)
        If Not bLock Then Return
        Application.EnableVisualStyles()
        _logicCore = New TrayHost
        _logicCore.Start()
        ' Runs without a form until _shutdownApp calls Application.Exit on TrayHost's Exit event;
        ' only then is the mutex released.
        Application.Run()
        singleInstance.ReleaseMutex()
    End Sub
    Private Shared Sub _shutdownApp() Handles _logicCore.Exit
        _logicCore.Dispose()
        Application.Exit()
    End Sub
End Class
