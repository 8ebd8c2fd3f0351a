''' <summary>
''' Base element of a cell-grid diagram: Column, Row and Size place it on the grid, UpdateLayout
''' turns that into pixel Bounds through ComputeBounds, and the Paint methods draw into Bounds.
''' Colours and the layout divisor come from the shared Theme, so Theme must hold settings before
''' any layout or paint call. ComputeAnchorPoint gives the spot where an item sits centred on the
''' element's cells. Elements link through Parent, Label and the StartPort and EndPort graphs;
''' Dispose only drops the Parent and StartPort references.
''' </summary>
Public Class DiagramElement
    Implements IDisposable

    ''' <summary>
    ''' Shared by every instance and read by all paint methods and ComputeBounds, so replacing it
    ''' changes colours and layout for all elements at once.
    ''' </summary>
    Public Shared Theme As AppSettings

    ''' <summary>
    ''' Extent in grid cells, not pixels; ComputeBounds multiplies each side by the cell size and
    ''' adds one gap between spanned cells.
    ''' </summary>
    Public Property Size() As Size
        Get
            Return _size
        End Get
        Set(ByVal value As Size)
            _size = value
        End Set
    End Property
    Private _size As Size

    Public Property Bounds() As Rectangle
        Get
            Return _bounds
        End Get
        Set(ByVal value As Rectangle)
            _bounds = value
        End Set
    End Property
    Private _bounds As Rectangle

    Public Property Column() As Int32
        Get
            Return _column
        End Get
        Set(ByVal value As Int32)
            _column = value
        End Set
    End Property
    Private _column As Int32

    Public Property Row() As Int32
        Get
            Return _row
        End Get
        Set(ByVal value As Int32)
            _row = value
        End Set
    End Property
    Private _row As Int32

    Public Property Parent() As DiagramElement
        Get
            Return _parent
        End Get
        Set(ByVal value As DiagramElement)
            _parent = value
        End Set
    End Property
    Private _parent As DiagramElement

    Public Property BaseColor() As Color
        Get
            Return _baseColor
        End Get
        Set(ByVal value As Color)
            _baseColor = value
        End Set
    End Property
    Private _baseColor As Color

    ''' <summary>
    ''' CreateNodeWithKind sets this on both a node and its caption, so each points at the other.
    ''' </summary>
    Public Property Label() As DiagramElement
        Get
            Return _label
        End Get
        Set(ByVal value As DiagramElement)
            _label = value
        End Set
    End Property
    Private _label As DiagramElement

    Public Property HasRelatedPosition() As Boolean
        Get
            Return _hasRelatedPosition
        End Get
        Set(ByVal value As Boolean)
            _hasRelatedPosition = value
        End Set
    End Property
    Private _hasRelatedPosition As Boolean

    Public Property RelatedPosition() As Point
        Get
            Return _relatedPosition
        End Get
        Set(ByVal value As Point)
            _relatedPosition = value
        End Set
    End Property
    Private _relatedPosition As Point

    Public Property LayerScale() As Double
        Get
            Return _layerScale
        End Get
        Set(ByVal value As Double)
            _layerScale = value
        End Set
    End Property
    Private _layerScale As Double

    ''' <summary>
    ''' Both Paint overloads return without drawing while this is False, and the constructor leaves
    ''' it at its default False.
    ''' </summary>
    Public Property IsVisible() As Boolean
        Get
            Return _isVisible
        End Get
        Set(ByVal value As Boolean)
            _isVisible = value
        End Set
    End Property
    Private _isVisible As Boolean

    Public Property StartPort() As NodeGraph
        Get
            Return _startPort
        End Get
        Set(ByVal value As NodeGraph)
            _startPort = value
        End Set
    End Property
    Private _startPort As NodeGraph

    Public Property EndPort() As NodeGraph
        Get
            Return _endPort
        End Get
        Set(ByVal value As NodeGraph)
            _endPort = value
        End Set
    End Property
    Private _endPort As NodeGraph

    Public Property OffsetX() As Int32
        Get
            Return _offsetX
        End Get
        Set(ByVal value As Int32)
            _offsetX = value
        End Set
    End Property
    Private _offsetX As Int32

    Public Property OffsetY() As Int32
        Get
            Return _offsetY
        End Get
        Set(ByVal value As Int32)
            _offsetY = value
        End Set
    End Property
    Private _offsetY As Int32
    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Parent = Nothing
        StartPort = Nothing
    End Sub

    Public Overridable Property Text() As String
        Get
            Return _text
        End Get
        Set(ByVal value As String)
            _text = value
        End Set
    End Property
    Private _text As String


    ''' <summary>
    ''' False from the constructor; MarkDeleted only raises it and neither unlinks nor disposes the
    ''' element.
    ''' </summary>
    Public Property IsDeleted() As Boolean
        Get
            Return _isDeleted
        End Get
        Set(ByVal value As Boolean)
            _isDeleted = value
        End Set
    End Property
    Private _isDeleted As Boolean

    Public Overridable Sub MarkDeleted()
        Me.IsDeleted = True

    End Sub
    ''' <summary>
    ''' Draws only when visible; the base look is a translucent box in the inverse of the theme
    ''' background.
    ''' </summary>
    Public Overridable Sub Paint(ByVal e As PaintEventArgs)
        If Not Me.IsVisible Then Exit Sub
        Me.PaintDefault(e)
    End Sub

    Public Overridable Sub Paint(ByVal e As PaintEventArgs, ByVal selected As Boolean)
        If Not Me.IsVisible Then Exit Sub
        Me.PaintDefault(e)
    End Sub

    Private Sub PaintDefault(ByVal e As PaintEventArgs)
        ' Inverting the background keeps the box in contrast with any theme, and alpha 100 (about
        ' 39%) keeps it see-through; a white background gives a faint black fill with a solid
        ' black border.
        Using fill As New SolidBrush(Color.FromArgb(100, GraphicsUtil.Invert(Theme.BackgroundColor))), border As New Pen(GraphicsUtil.Invert(Theme.BackgroundColor), 1)
            e.Graphics.FillRectangle(fill, Me.Bounds)
            e.Graphics.DrawRectangle(border, Me.Bounds)
        End Using
    End Sub

    ''' <summary>
    ''' Frames rect grown on every side by half the thickness: first a copy 90 darker per channel,
    ''' shifted one pixel right and down as a shadow, then the theme's vertical gradient over it.
    ''' </summary>
    Public Overridable Sub PaintSelection(ByVal e As PaintEventArgs, ByVal rect As Rectangle, ByVal thickness As Double)
        Dim re As Rectangle
        Dim gldblThickness As Integer
        ' CInt rounds halves to even, so thickness 3 gives a margin of 2 and thickness 5 also
        ' gives 2; rect (10, 10, 100, 50) with margin 2 becomes (8, 8, 104, 54).
        gldblThickness = CInt(thickness / 2.0)

        re = New Rectangle(rect.X - gldblThickness, rect.Y - gldblThickness,
            rect.Width + gldblThickness * 2, rect.Height + gldblThickness * 2)

        Dim br1 As New Drawing2D.LinearGradientBrush(re, Theme.SelectColor1, Theme.SelectColor2, Drawing2D.LinearGradientMode.Vertical)
        Dim br2 As New Drawing2D.LinearGradientBrush(re, GraphicsUtil.AdjustBrightness(Theme.SelectColor1, -90), GraphicsUtil.AdjustBrightness(Theme.SelectColor2, -90), Drawing2D.LinearGradientMode.Vertical)
        Dim pn1 As Pen = New Pen(br1)
        Dim pn2 As Pen = New Pen(br2)
        pn1.Width = 2
        pn2.Width = 2
        pn2.LineJoin = Drawing2D.LineJoin.Round
        e.Graphics.DrawRectangle(pn2, re.X + 1, re.Y + 1, re.Width, re.Height)

        pn1.LineJoin = Drawing2D.LineJoin.Round


        e.Graphics.DrawRectangle(pn1, re)
        pn1.Dispose()
        pn1 = Nothing
        pn2.Dispose()
        pn2 = Nothing
        br1.Dispose()
        br2.Dispose()
    End Sub

    ''' <summary>
    ''' Fills Bounds as a rounded rectangle shaded from the theme background in the middle to
    ''' BaseColor at alpha 100 at the edges, then outlines it in BaseColor raised by 90.
    ''' </summary>
    Public Sub PaintEdgeGradient(ByVal e As PaintEventArgs)
        Dim gs As Drawing2D.PathGradientBrush
        Dim rct2(3) As Point
        Dim gp As Drawing2D.GraphicsPath

        ' Only a rectangle zero in both width and height stops here; one flat in a single
        ' direction goes on and lands in the catch below.
        If Bounds.X = Bounds.Right AndAlso Bounds.Y = Bounds.Bottom Then Exit Sub

        rct2(0).X = Bounds.X
        rct2(0).Y = Bounds.Y
        rct2(1).X = Bounds.X
        rct2(1).Y = Bounds.Bottom
        rct2(2).X = Bounds.Right
        rct2(2).Y = Bounds.Bottom
        rct2(3).X = Bounds.Right
        rct2(3).Y = Bounds.Y

        ' GDI+ reports a degenerate point set through OutOfMemoryException, so such a rectangle is
        ' simply not drawn.
        Try
            gs = New Drawing2D.PathGradientBrush(rct2)
        Catch exc As OutOfMemoryException
            Exit Sub
        End Try
        gs.CenterColor = Theme.BackgroundColor
        gs.SurroundColors = New Color() {Color.FromArgb(100, Me.BaseColor)}
        gs.FocusScales = New PointF(0.8F, 0.8F)
        gs.SetSigmaBellShape(1.0F, 0.69F)

        ' Corner radius is a tenth of the mean side: 100 by 60 gives (160 / 2) / 10 = 8. When that
        ' truncates to 0, i.e. the mean side is under 10, nothing is drawn.
        If Int((Bounds.Width + Bounds.Height) / 2 / 10) = 0 Then gs.Dispose() : Exit Sub
        gp = GraphicsUtil.CreateRoundedRectPath(Bounds, CInt((Bounds.Width + Bounds.Height) / 2 / 10))
        e.Graphics.FillPath(gs, gp)
        Using edgePen As New Pen(GraphicsUtil.AdjustBrightness(Me.BaseColor, 90), 1)
            e.Graphics.DrawPath(edgePen, gp)
        End Using
        gp.Dispose()
        gp.Dispose()

        gs.Dispose()
        gs = Nothing
        rct2 = Nothing
    End Sub

    ''' <summary>
    ''' Each cell is cellSize wide with a gap before every column and row; only that grid offset and
    ''' the size are divided by zoom times Theme.PerspectivePower, while the origin is added
    ''' unscaled. With origin 0, cellSize 40, gap 10, zoom and power 1: column 2 gives X = 80 + 30 =
    ''' 110, and span width 2 gives Width = 80 + 10 = 90.
    ''' </summary>
    Public Shared Function ComputeBounds(ByVal originX As Double, ByVal originY As Double, ByVal cellSize As Double, ByVal gap As Double, ByVal zoom As Double, ByVal refX As Double, ByVal refY As Double, ByVal targetX As Double, ByVal targetY As Double, ByVal shiftX As Double, ByVal shiftY As Double, ByVal scale As Double, ByVal column As Integer, ByVal row As Integer, ByVal span As Size) As Rectangle
        Dim ret As Rectangle
        Dim rect As Rectangle
        Dim empty As Rectangle
        ' A near-zero or negative zoom, or an infinite gap, returns an empty rectangle instead of
        ' dividing.
        If Double.IsInfinity(gap) OrElse zoom < 0.000001 Then Return empty
        ' CInt throws OverflowException when a result leaves the Int32 range; that case also
        ' returns an empty rectangle.
        Try
            rect.X = CInt(originX + (column * cellSize + (column + 1) * gap) / (zoom * Theme.PerspectivePower))
            rect.Y = CInt(originY + (row * cellSize + (row + 1) * gap) / (zoom * Theme.PerspectivePower))
            rect.Width = CInt((cellSize * span.Width + gap * (span.Width - 1)) / (zoom * Theme.PerspectivePower))
            rect.Height = CInt((cellSize * span.Height + gap * (span.Height - 1)) / (zoom * Theme.PerspectivePower))

            ret = rect

        Catch exc As OverflowException
            ret = empty
        End Try
        Return ret


    End Function

    ''' <summary>
    ''' Paint only reads Bounds, so this must run after Column, Row, Size or the view values change
    ''' and before the next paint.
    ''' </summary>
    Public Overridable Sub UpdateLayout(ByVal originX As Double, ByVal originY As Double, ByVal cellSize As Double, ByVal gap As Double, ByVal zoom As Double, ByVal refX As Double, ByVal refY As Double, ByVal targetX As Double, ByVal targetY As Double, ByVal shiftX As Double, ByVal shiftY As Double, ByVal scale As Double)
        Me.Bounds = ComputeBounds(originX, originY, cellSize, gap, zoom, refX, refY, targetX, targetY, shiftX, shiftY, scale, Me.Column, Me.Row, Me.Size)
    End Sub

    ''' <summary>
    ''' Top-left point at which a width by height item sits centred on the cell block, shifted by
    ''' (origin - ref) * scale, with no division by zoom. With origin and ref 0, cellSize 40, gap
    ''' 10, column 0, span 1, width 20: X = 10 - 10 = 0, then 0 + 20 = 20, so the item covers 20 to
    ''' 40 inside the cell's 10 to 50.
    ''' </summary>
    Public Shared Function ComputeAnchorPoint(ByVal cellSize As Double, ByVal gap As Double, ByVal spacing As Double, ByVal originX As Double, ByVal originY As Double, ByVal refX As Double, ByVal refY As Double, ByVal scale As Double, ByVal width As Int32, ByVal height As Int32, ByVal column As Int32, ByVal row As Int32, ByVal span As Size) As Point
        Dim ret As Point

        ret.X = CInt((originX - refX) * scale + originX + (column * cellSize + (column + 1) * gap) - width / 2)
        ret.Y = CInt((originY - refY) * scale + originY + (row * cellSize + (row + 1) * gap) - height / 2)
        ret.X = CInt(ret.X + (cellSize * span.Width + gap * (span.Width - 1)) / 2)
        ret.Y = CInt(ret.Y + (cellSize * span.Height + gap * (span.Height - 1)) / 2)

        Return ret
    End Function

    Public Function GetAnchorPoint(ByVal cellSize As Double, ByVal gap As Double, ByVal spacing As Double, ByVal originX As Double, ByVal originY As Double, ByVal refX As Double, ByVal refY As Double, ByVal scale As Double, ByVal width As Int32, ByVal height As Int32) As Point
        Return ComputeAnchorPoint(cellSize, gap, spacing, originX, originY, refX, refY, scale, width, height, Me.Column, Me.Row, Me.Size)
    End Function

    ''' <summary>
    ''' MemberwiseClone is shallow: the copy shares the same Parent, Label and port objects with the
    ''' original.
    ''' </summary>
    Public Overridable Function Clone() As DiagramElement
        Return DirectCast(Me.MemberwiseClone(), DiagramElement)
    End Function

    Public Sub New()
        Me.IsDeleted = False
        Me.Size = New Size(1, 1)
    End Sub

End Class
