''' <summary>
''' Borderless, centered splash form showing its resource image. It has no logic of its own.
''' </summary>
Public Class SplashWindow

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

End Class
