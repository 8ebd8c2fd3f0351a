''' <summary>
''' Draws a diagram element as a filled polygon marker with a drop shadow and a darker outline,
''' centred inside the element's bounds. UpdateLayout shifts the layout origin with
''' GraphicsUtil.ComputeNextValue, lets the base class compute Bounds, then derives the private
''' _shapeRect from those Bounds. Paint turns _shapeRect and Figure into points with
''' GraphicsUtil.GetPolygonPoints, so the marker follows whatever UpdateLayout last stored.
''' FillColor and Figure start from the shared DiagramElement.Theme defaults.
''' </summary>
Public Class PolygonNode
    Inherits DiagramElement
    Public Property FillColor() As Color
        Get
            Return _fillColor
        End Get
        Set(ByVal value As Color)
            _fillColor = value
        End Set
    End Property

    Private _fillColor As Color

    Public Property Figure() As AppSettings.GateFigure
        Get
            Return _figure
        End Get
        Set(ByVal value As AppSettings.GateFigure)
            _figure = value
        End Set
    End Property

    Private _figure As AppSettings.GateFigure

    ''' <summary>
    ''' Written only by UpdateLayout and read by Paint; until UpdateLayout runs it keeps the
    ''' Rectangle default.
    ''' </summary>
    Private _shapeRect As Rectangle

    ''' <summary>
    ''' The shadow is filled first at a +3,+3 offset so the shape and its outline, 100 darker than
    ''' the fill, cover it.
    ''' </summary>
    Public Overrides Sub Paint(ByVal e As PaintEventArgs)

        MyBase.Paint(e)


        Dim outline As Pen = New Pen(GraphicsUtil.AdjustBrightness(Me.FillColor, -100), 2)
        Dim shapePoints As Point(), shadowPoints As Point()
        Dim shadowRect As Rectangle = New Rectangle(Me._shapeRect.X + 3, Me._shapeRect.Y + 3, Me._shapeRect.Width, Me._shapeRect.Height)

        shadowPoints = GraphicsUtil.GetPolygonPoints(shadowRect, Me.Figure)
        ' Alpha 150 of 255 makes the black shadow partly transparent, so content under it stays
        ' faintly visible.
        Using shadowBrush As New SolidBrush(Color.FromArgb(150, Color.Black))
            e.Graphics.FillPolygon(shadowBrush, shadowPoints)
        End Using

        ' Built from the same Figure as the shadow, so the two polygons match and differ only by
        ' the offset.
        shapePoints = GraphicsUtil.GetPolygonPoints(Me._shapeRect, Me.Figure)
        Using fillBrush As New SolidBrush(Me.FillColor)
            e.Graphics.FillPolygon(fillBrush, shapePoints)
        End Using
        ' Drawn after the fill so the 2-pixel stroke is not painted over.
        e.Graphics.DrawPolygon(outline, shapePoints)
        outline.Dispose()
        outline = Nothing
    End Sub

    Public Overrides Sub UpdateLayout(ByVal originX As Double, ByVal originY As Double, ByVal cellSize As Double, ByVal gap As Double, ByVal zoom As Double, ByVal refX As Double, ByVal refY As Double, ByVal targetX As Double, ByVal targetY As Double, ByVal shiftX As Double, ByVal shiftY As Double, ByVal scale As Double)

        Dim cx, cy As Double

        Dim shiftedX As Double

        Dim shiftedY As Double

        ' The origin is shifted before the base layout, so Bounds already reflects the shift.
        shiftedX = GraphicsUtil.ComputeNextValue(refX, targetX, shiftX, scale, zoom + 0.0, DiagramElement.Theme.PerspectivePower)
        shiftedY = GraphicsUtil.ComputeNextValue(refY, targetY, shiftY, scale, zoom + 0.0, DiagramElement.Theme.PerspectivePower)

        ' Only the origin is replaced; the reference, target, shift and scale values go to the
        ' base unchanged.
        MyBase.UpdateLayout(shiftedX, shiftedY, cellSize, gap, zoom + 0.0, refX, refY, targetX, targetY, shiftX, shiftY, scale)


        ' The marker is 30% of Bounds and centred in it. Bounds (0,0,100,60) gives _shapeRect
        ' (35,21,30,18).
        Dim w2 As Double = Me.Bounds.Width / 2.0
        Dim h2 As Double = Me.Bounds.Height / 2.0

        cx = Me.Bounds.X + w2
        cy = Me.Bounds.Y + h2
        ' Each edge and size is rounded on its own by CInt, so X plus Width can differ by one
        ' pixel from the exact right edge.
        Me._shapeRect.X = CInt((cx - (w2 * 0.3)))
        Me._shapeRect.Width = CInt((w2 * 0.3 * 2))
        Me._shapeRect.Y = CInt((cy - (h2 * 0.3)))
        Me._shapeRect.Height = CInt((h2 * 0.3 * 2))

    End Sub

    ''' <summary>
    ''' Theme must be assigned before construction.
    ''' </summary>
    Public Sub New()
        Me.FillColor = DiagramElement.Theme.GateChipDefaultColor
        Me.Figure = DiagramElement.Theme.GateChipDefaultFigure
    End Sub
End Class
