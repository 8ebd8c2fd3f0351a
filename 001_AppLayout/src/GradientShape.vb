' Draws a gate-chip element as three nested outlines of the same polygon figure, each with its own
' fill. UpdateLayout runs the base layout at two slightly raised zoom values and shrinks the
' resulting bounds around their centres to get the inner and middle ring bounds. It then runs the
' base layout once more at the real zoom to set the outer Bounds. Paint reads all three bounds, so
' a layout pass must come before the first paint. Outlines are always drawn, but fills are drawn
' only while EndPort is set.
Imports System.Math
Imports System.Drawing.Drawing2D
Public Class GradientShape
    Inherits DiagramElement

    Public Property TargetLayerKey() As String
        Get
            Return _targetLayerKey
        End Get
        Set(ByVal value As String)
            _targetLayerKey = value
        End Set
    End Property
    Private _targetLayerKey As String

    Public Property OutlineColor() As Color
        Get
            Return _outlineColor
        End Get
        Set(ByVal value As Color)
            _outlineColor = value
        End Set
    End Property
    Private _outlineColor As Color

    Public Property Figure() As AppSettings.GateFigure
        Get
            Return _figure
        End Get
        Set(ByVal value As AppSettings.GateFigure)
            _figure = value
        End Set
    End Property
    Private _figure As AppSettings.GateFigure

    Private _middleBounds As Rectangle
    Public _innerBounds As Rectangle

    ''' <summary>
    ''' Clears EndPort before base disposal; Paint tests EndPort to decide whether any fill is
    ''' drawn.
    ''' </summary>
    Public Overrides Sub Dispose()
        EndPort = Nothing
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' The flag t is ignored; both overloads draw the same way.
    ''' </summary>
    Public Overrides Sub Paint(ByVal e As PaintEventArgs, ByVal t As Boolean)
        Paint(e)
    End Sub

    Public Overrides Sub Paint(ByVal e As PaintEventArgs)
        MyBase.Paint(e)

        Dim brush As PathGradientBrush
        ' One pen outlines all three polygons and one brush fills the two inner ones; both are
        ' disposed at the end.
        Dim pen As New Pen(GraphicsUtil.AdjustBrightness(OutlineColor, -100), 2)
        ' Alpha 100 of 255 makes the ring fill translucent, so overlapping fills blend rather than
        ' hide one another.
        Dim ringBrush As New SolidBrush(Color.FromArgb(100, OutlineColor))
        Dim points() As Point = GraphicsUtil.GetPolygonPoints(_innerBounds, Figure)
        ' Polygons are painted in this order: inner, middle, then outer. Each later fill is
        ' blended over whatever earlier fills it covers.
        If EndPort IsNot Nothing Then e.Graphics.FillPolygon(ringBrush, points)
        e.Graphics.DrawPolygon(pen, points)

        points = GraphicsUtil.GetPolygonPoints(_middleBounds, Figure)
        If EndPort IsNot Nothing Then e.Graphics.FillPolygon(ringBrush, points)
        e.Graphics.DrawPolygon(pen, points)

        points = GraphicsUtil.GetPolygonPoints(Bounds, Figure)
        ' The path gradient blends from CenterColor at the polygon's centre to the surround colour
        ' at its edges. A single surround colour applies to every edge point.
        brush = New PathGradientBrush(points)
        brush.CenterColor = Color.FromArgb(100, Theme.BackgroundColor)
        With brush
            .SurroundColors = {Color.FromArgb(180, OutlineColor)}
        End With
        If EndPort IsNot Nothing Then e.Graphics.FillPolygon(brush, points)
        e.Graphics.DrawPolygon(pen, points)

        brush.Dispose()
        brush = Nothing
        ringBrush.Dispose()
        ringBrush = Nothing
        pen.Dispose()
        pen = Nothing
    End Sub


    Public Overrides Sub UpdateLayout(ByVal originX As Double, ByVal originY As Double, ByVal cellSize As Double, ByVal gap As Double, _
    ByVal zoom As Double, ByVal refX As Double, ByVal refY As Double, ByVal targetX As Double, ByVal targetY As Double, _
    ByVal shiftX As Double, ByVal shiftY As Double, ByVal scale As Double)

        Dim tCurX As Double
        Dim tCurY As Double
        Dim tCurH As Double
        Dim tCurW As Double

        Dim shiftedX As Double

        ' The inner ring is laid out at zoom + 0.06. The Bounds that the base call below produces
        ' are read back to size it.
        shiftedX = GraphicsUtil.ComputeNextValue(refX, targetX, shiftX, scale, zoom + 0.06, Theme.PerspectivePower)
        tCurY = GraphicsUtil.ComputeNextValue(refY, targetY, shiftY, scale, zoom + 0.06, Theme.PerspectivePower)

        ' Bounds from this call are read only to size the inner ring; the final call below
        ' overwrites them.
        MyBase.UpdateLayout(shiftedX, tCurY, cellSize, gap, zoom + 0.06, refX, refY, targetX, targetY, shiftX, shiftY, scale)

        tCurW = Bounds.Width / 2
        tCurH = Bounds.Height / 2
        tCurX = Bounds.X + tCurW
        tCurY = Bounds.Y + tCurH
        ' The ring keeps the centre but halves both half-sizes. With Bounds.X 10 and Width 80:
        ' tCurW is 40, the centre is at 50, X becomes 30 and Width becomes 40. CInt rounds to
        ' nearest, with ties going to even.
        _innerBounds.X = CInt(tCurX - ((tCurW * 0.5)))
        _innerBounds.Width = CInt((tCurW * 0.5) * 2)
        _innerBounds.Y = CInt(tCurY - ((tCurH * 0.5)))
        _innerBounds.Height = CInt((tCurH * 0.5) * 2)

        ' The middle ring uses zoom + 0.03, between the inner offset and the outer one.
        shiftedX = GraphicsUtil.ComputeNextValue(refX, targetX, shiftX, scale, zoom + 0.03, Theme.PerspectivePower)
        tCurY = GraphicsUtil.ComputeNextValue(refY, targetY, shiftY, scale, zoom + 0.03, Theme.PerspectivePower)

        MyBase.UpdateLayout(shiftedX, tCurY, cellSize, gap, zoom + 0.03, refX, refY, targetX, targetY, shiftX, shiftY, scale)

        tCurW = Bounds.Width / 2
        tCurH = Bounds.Height / 2
        tCurX = Bounds.X + tCurW
        tCurY = Bounds.Y + tCurH
        ' Same centring, scaled by 0.75 instead of 0.5. With X 10 and Width 80: X becomes 20 and
        ' Width becomes 60.
        _middleBounds.X = CInt(tCurX - ((tCurW * 0.75)))
        _middleBounds.Width = CInt((tCurW * 0.75) * 2)
        _middleBounds.Y = CInt(tCurY - ((tCurH * 0.75)))
        _middleBounds.Height = CInt((tCurH * 0.75) * 2)


        ' Must run last. The two earlier base calls leave Bounds at the ring geometry, and this
        ' call restores Bounds from the caller's own originX and originY.
        MyBase.UpdateLayout(originX, originY, cellSize, gap, zoom, refX, refY, targetX, targetY, shiftX, shiftY, scale)

    End Sub

    ''' <summary>
    ''' Colour and figure start from the theme's gate-chip defaults and can be replaced through the
    ''' properties.
    ''' </summary>
    Public Sub New()
        OutlineColor = Theme.GateChipDefaultColor
        Figure = Theme.GateChipDefaultFigure
    End Sub

End Class
