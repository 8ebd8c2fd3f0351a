''' <summary>
''' Draws the layer title in the corner that IconLayerForm.Settings.TitleDirection names, in the
''' order of the settings dialog's list: top left, top centre, top right, bottom right, bottom
''' centre, bottom left.
''' </summary>
Public Class LabelPainter
    Public Shared Sub DrawLabel(ByVal e As PaintEventArgs, ByVal title As String, ByVal width As Integer, ByVal height As Integer)
        Dim settings As AppSettings = IconLayerForm.Settings
        Dim size As SizeF = e.Graphics.MeasureString(title, settings.TitleFont)
        Dim x As Single = 10
        Dim y As Single = 10
        Select Case CInt(settings.TitleDirection)
            Case 1, 4 : x = (width - size.Width) / 2
            Case 2, 3 : x = width - size.Width - 10
        End Select
        If CInt(settings.TitleDirection) >= 3 Then y = height - size.Height - 10
        Using brush As New SolidBrush(settings.TitleForeColor)
            e.Graphics.DrawString(title, settings.TitleFont, brush, x, y)
        End Using
    End Sub
End Class
