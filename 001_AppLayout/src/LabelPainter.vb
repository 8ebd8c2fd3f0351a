''' <summary>
''' Draws the layer title in the corner that IconLayerForm.Settings.TitleDirection names. The three
''' bottom placements follow the three top ones in TitlePlacement.
''' </summary>
Public Class LabelPainter
    Public Shared Sub DrawLabel(ByVal e As PaintEventArgs, ByVal title As String, ByVal width As Integer, ByVal height As Integer)
        Dim settings As AppSettings = IconLayerForm.Settings
        Dim size As SizeF = e.Graphics.MeasureString(title, settings.TitleFont)
        Dim x As Single = 10
        Dim y As Single = 10
        Select Case settings.TitleDirection
            Case AppSettings.TitlePlacement.TopCenter, AppSettings.TitlePlacement.BottomCenter : x = (width - size.Width) / 2
            Case AppSettings.TitlePlacement.TopRight, AppSettings.TitlePlacement.BottomRight : x = width - size.Width - 10
        End Select
        If settings.TitleDirection >= AppSettings.TitlePlacement.BottomRight Then y = height - size.Height - 10
        Using brush As New SolidBrush(settings.TitleForeColor)
            e.Graphics.DrawString(title, settings.TitleFont, brush, x, y)
        End Using
    End Sub
End Class
