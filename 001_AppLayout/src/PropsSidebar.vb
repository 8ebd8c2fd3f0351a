''' <summary>
''' Two GDI+ painters called from a paint event. CrosshairRenderer draws gradient-coloured tick
''' marks at the midpoints of the visible area's edges. MiniMap scales every element of a NodeGraph
''' and the current viewport into a small rectangle anchored inside the area. DrawMiniMap relies on
''' ComputeLayout running first, because mapSize and mapOrigin are fields it fills and the drawing
''' then reads. The points dictionary is rebuilt on each call.
''' </summary>
Public Class CrosshairRenderer
Public Sub DrawCrosshair(ByVal e As PaintEventArgs, ByVal edgeColor As Color, ByVal centerColor As Color)
Dim path As New Drawing2D.GraphicsPath
path.AddRectangle(e.Graphics.VisibleClipBounds)
' The brush covers the whole clip area and blends from centerColor at the middle to edgeColor at
' the border, so each stroke's colour depends on where it lies.
Dim brush As New Drawing2D.PathGradientBrush(path)
brush.CenterColor = centerColor
brush.SurroundColors = New Color(0) {edgeColor}
brush.SetSigmaBellShape(0.78!, 0.91!)
' A zero focus scale shrinks the pure centre colour to a single point.
brush.FocusScales = New Point(0, 0)
Dim thickPen As New Pen(brush, 5)
' The thick strokes are short stubs, 1/12 of the width or height, at each edge midpoint. For
' example, in a 600x400 area the left stub runs x 0 to 50 at y 200.
e.Graphics.DrawRectangle(thickPen, 0, e.Graphics.VisibleClipBounds.Height / 2, e.Graphics.VisibleClipBounds.Width / 12, 1)
e.Graphics.DrawRectangle(thickPen, e.Graphics.VisibleClipBounds.Right - e.Graphics.VisibleClipBounds.Width / 12, e.Graphics.VisibleClipBounds.Height / 2, e.Graphics.VisibleClipBounds.Width / 12, 1)
e.Graphics.DrawRectangle(thickPen, e.Graphics.VisibleClipBounds.Width / 2, 0, 1, e.Graphics.VisibleClipBounds.Height / 12)
e.Graphics.DrawRectangle(thickPen, e.Graphics.VisibleClipBounds.Width / 2, e.Graphics.VisibleClipBounds.Bottom - e.Graphics.VisibleClipBounds.Height / 12, 1, e.Graphics.VisibleClipBounds.Height / 12)
Dim thinPen As New Pen(brush, 1)
' The thin strokes reach a third of the way in from each edge, which is 200 pixels wide in that
' 600x400 example.
e.Graphics.DrawRectangle(thinPen, 0, e.Graphics.VisibleClipBounds.Height / 2, e.Graphics.VisibleClipBounds.Width / 3, 1)
e.Graphics.DrawRectangle(thinPen, e.Graphics.VisibleClipBounds.Right - e.Graphics.VisibleClipBounds.Width / 3, e.Graphics.VisibleClipBounds.Height / 2, e.Graphics.VisibleClipBounds.Width / 3, 1)
e.Graphics.DrawRectangle(thinPen, e.Graphics.VisibleClipBounds.Width / 2, 0, 1, e.Graphics.VisibleClipBounds.Height / 3)
e.Graphics.DrawRectangle(thinPen, e.Graphics.VisibleClipBounds.Width / 2, e.Graphics.VisibleClipBounds.Bottom - e.Graphics.VisibleClipBounds.Height / 3, 1, e.Graphics.VisibleClipBounds.Height / 3)
thinPen.Dispose() : thinPen = Nothing
thickPen.Dispose() : thickPen = Nothing
brush.Dispose() : brush = Nothing
path.Dispose() : path = Nothing
End Sub
End Class
Public Class MiniMap
Private points As Dictionary(Of Point, String)
Private mapSize As Size, mapOrigin As Point
Public Sub DrawMiniMap(ByVal e As PaintEventArgs, ByVal graph As NodeGraph, ByVal viewport As Rectangle, ByVal dotColor As Color, ByVal viewColor As Color, ByVal fillColor As Color, ByVal anchor As AppSettings.RadarAnchor, ByVal mapWidth As Integer)
ComputeLayout(anchor, mapWidth, e.Graphics.VisibleClipBounds.Width, e.Graphics.VisibleClipBounds.Height)
' The union makes sure both the graph and the viewport fit on the map.
Dim bounds As Rectangle = Rectangle.Union(viewport, graph.GetBounds())
' For example, bounds 1000 wide mapped to a 200-wide map gives a scale of 0.2.
Dim scaleX As Double = mapSize.Width / bounds.Width, scaleY As Double = mapSize.Height / bounds.Height
points = New Dictionary(Of Point, String)
For Each element As DiagramElement In graph.Values
Dim position As New Point
' Column 300 with bounds.X -200, a scale of 0.2 and an origin of 15 gives (500*0.2)+15 = 115.
position.X = CInt((element.Column - bounds.X) * scaleX) + mapOrigin.X
position.Y = CInt((element.Row - bounds.Y) * scaleY) + mapOrigin.Y
' The dictionary works as a pixel set, so elements landing on the same pixel are drawn once.
If Not points.ContainsKey(position) Then points.Add(position, "")
Next element
Dim viewRect As New Rectangle(CInt(((viewport.X - bounds.X) * scaleX) + mapOrigin.X), _
CInt(((viewport.Y - bounds.Y) * scaleY) + mapOrigin.Y), CInt(viewport.Width * scaleX), CInt(viewport.Height * scaleY))
Using fillBrush As New SolidBrush(fillColor), framePen As New Pen(GraphicsUtil.AdjustBrightness(fillColor, 100), 2)
e.Graphics.FillRectangle(fillBrush, mapOrigin.X, mapOrigin.Y, mapSize.Width, mapSize.Height)
e.Graphics.DrawRectangle(framePen, mapOrigin.X, mapOrigin.Y, mapSize.Width, mapSize.Height)
End Using
Dim dotPen As Pen = New Pen(dotColor, 1)
For Each pt As Point In points.Keys
e.Graphics.DrawRectangle(dotPen, pt.X, pt.Y, 1, 1)
Next pt
Dim viewPen As New Pen(viewColor)
e.Graphics.DrawRectangle(viewPen, viewRect)
viewPen.Dispose() : viewPen = Nothing
dotPen.Dispose() : dotPen = Nothing
End Sub
Private Sub ComputeLayout(ByVal anchor As AppSettings.RadarAnchor, ByVal width As Integer, ByVal areaWidth As Single, ByVal areaHeight As Single)
mapSize.Width = width
' The height keeps the area's aspect ratio. A width of 200 in an 800x600 area gives a height of
' 150.
mapSize.Height = CInt(mapSize.Width / (areaWidth / areaHeight))
Select Case anchor
' Anchors leave a 15-pixel margin from the chosen edge.
Case AppSettings.RadarAnchor.TopLeft, AppSettings.RadarAnchor.BottomLeft, AppSettings.RadarAnchor.MiddleLeft : mapOrigin.X = 15
Case AppSettings.RadarAnchor.TopCenter, AppSettings.RadarAnchor.BottomCenter : mapOrigin.X = CInt((areaWidth - mapSize.Width) / 2)
Case AppSettings.RadarAnchor.TopRight, AppSettings.RadarAnchor.MiddleRight, AppSettings.RadarAnchor.BottomRight : mapOrigin.X = CInt(areaWidth - mapSize.Width - 15)
End Select
' Any anchor not listed here keeps mapOrigin's coordinate from the previous call.
Select Case anchor
Case AppSettings.RadarAnchor.TopLeft, AppSettings.RadarAnchor.TopCenter, AppSettings.RadarAnchor.TopRight : mapOrigin.Y = 15
' In a 600-high area with a 150-high map, the map starts at y 225.
Case AppSettings.RadarAnchor.MiddleRight, AppSettings.RadarAnchor.MiddleLeft : mapOrigin.Y = CInt((areaHeight - mapSize.Height) / 2)
Case AppSettings.RadarAnchor.BottomRight, AppSettings.RadarAnchor.BottomCenter, AppSettings.RadarAnchor.BottomLeft : mapOrigin.Y = CInt(areaHeight - mapSize.Height - 15)
End Select
End Sub
End Class
