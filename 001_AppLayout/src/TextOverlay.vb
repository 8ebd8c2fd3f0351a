' Draws a text chip on a diagram: a gradient-filled outline in one of ten shapes, then the Content
' string placed at one of nine anchor positions inside Bounds. Paint first calls DrawOutline,
' which grows Bounds by half the theme margin and fills either a polygon from GetOutlinePoints or
' a rounded path. Paint then measures the text with a font shrunk by LayerScale, offsets it
' according to Alignment and draws it before handing over to the base class. Font, colors and
' alignment start from theme defaults set in the constructors. _CreateBitmap renders the same text
' into off-screen bitmaps at fixed font ratios and appends them to ScaledImages.
Imports System.Drawing.Drawing2D

Public Class TextOverlay
    Inherits DiagramElement

    ''' <summary>
    ''' Content stays unset here, so the chip has no text until Content is assigned.
    ''' </summary>
    Public Sub New()
        ScaledImages = New List(Of Bitmap)
        ' Shape is set before _initialize, which leaves it alone, so every new chip starts as a
        ' rounded rectangle.
        Me.Shape = TextOverlay.OutlineShape.fg_roundRect
        _initialize()
        ScaledImages = New List(Of Bitmap)
    End Sub
    ''' <summary>
    ''' Content is stored before the theme defaults are applied. _initialize does not touch it.
    ''' </summary>
    Public Sub New(ByVal initialText As String)
        ScaledImages = New List(Of Bitmap)
        Me.Shape = TextOverlay.OutlineShape.fg_roundRect
        _content = initialText
        Me._initialize()
    End Sub

    ''' <summary>
    ''' These theme defaults overwrite font, colors and alignment, so any of these set before
    ''' this call are lost. Content is left untouched.
    ''' </summary>
    Private Sub _initialize()
        Me.TextFont = DiagramElement.Theme.TextChipDefaultFont
        Me.TextColor = DiagramElement.Theme.TextChipDefaultForeColor
        Me.OutlineColor = DiagramElement.Theme.TextChipDefaultBackColor
        Me.Alignment = DiagramElement.Theme.TextChipDefaultCreateAlign
    End Sub

    ''' <summary>
    ''' The numeric values matter only to code that stores or converts the shape; GetOutlinePoints
    ''' and DrawOutline switch on the names.
    ''' </summary>
    Public Enum OutlineShape
        fg_tetragon = 0
        fg_lackTopLeft = 1
        fg_lackTopRight = 2
        fg_lackBottomRight = 3
        fg_lacktBottomLeft = 4
        fg_ArrowLeft = 5
        fg_ArrowRight = 6
        fg_ArrowUp = 7
        fg_ArrowBottom = 8
        fg_roundRect = 9
    End Enum

    ''' <summary>
    ''' Members form a three-by-three grid; Paint and _CreateBitmap read the horizontal and vertical
    ''' parts of one value in two separate Select blocks.
    ''' </summary>
    Public Enum AnchorPosition
        BottomLeft = 0
        BottomCenter = 1
        BottomRight = 2
        MiddleLeft = 3
        MiddleCenter = 4
        MiddleRight = 5
        TopLeft = 6
        TopCenter = 7
        TopRight = 8
    End Enum

    Public Overrides Sub Dispose()
        ' The font is disposed and cleared before the base dispose, so a second Dispose call skips
        ' this block.
        If Not (Me._textFont Is Nothing) Then
            Me._textFont.Dispose()
            Me._textFont = Nothing
        End If
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' The flag is ignored; both overloads draw the same way.
    ''' </summary>
    Public Overrides Sub Paint(ByVal e As System.Windows.Forms.PaintEventArgs, ByVal flag As Boolean)
        Me.Paint(e)
    End Sub

    ''' <summary>
    ''' Bitmaps are appended in this ratio order, so index 0 holds the largest text (ratio 0.25) and
    ''' index 5 the smallest (ratio 1.5). Each call adds six more entries to ScaledImages.
    ''' </summary>
    Private Sub _CreateBitmapList()
        Me._CreateBitmap(0.25)
        Me._CreateBitmap(0.5)
        Me._CreateBitmap(0.75)
        Me._CreateBitmap(1.0)
        Me._CreateBitmap(1.25)
        Me._CreateBitmap(1.5)

    End Sub
    ''' <summary>
    ''' Each bitmap added here stays referenced by the list; _CreateBitmap drops only its local
    ''' reference.
    ''' </summary>
    Public ScaledImages As List(Of Bitmap)

    Private Sub _CreateBitmap(ByVal ratio As Double)
        ' Bitmap size scales with the theme icon size and the port zoom: with IconSize 16, Zoom 1
        ' and Size 5 by 2, the bitmap is 80 by 32 pixels.
        Dim scale As Double = DiagramElement.Theme.IconSize * StartPort.Zoom
        Dim measureBitmap As Bitmap = New Bitmap(CType(scale * Me.Size.Width, Integer), CType(scale * Me.Size.Height, Integer))
        Dim measureGraphics As Graphics = Graphics.FromImage(measureBitmap)
        ' Dividing by the ratio enlarges text for small ratios: a 12-point TextFont gives 48
        ' points at 0.25 and 8 points at 1.5.
        Dim viewFont As Font = New Font(Me.TextFont.FontFamily, CType(Me.TextFont.Size / ratio, Single), Me.TextFont.Style)
        Dim stringBrush As SolidBrush = New SolidBrush(Me.TextColor)

        ' The scratch bitmap exists only to supply a Graphics for measuring; the width limit wraps
        ' the text to the bitmap width.
        Dim imutiSize As SizeF = measureGraphics.MeasureString(Me.Content, viewFont, CType(scale * Me.Size.Width, Integer))
        Dim stringRectangle As New Rectangle(0, 0, 0, 0)
        ' Offsets are relative to the bitmap origin, not to Bounds. In an 80-pixel-wide bitmap
        ' with text measured 30 wide, center gives X 25 and right gives X 50.
        Select Case Me.Alignment
            Case AnchorPosition.BottomLeft, AnchorPosition.MiddleLeft, AnchorPosition.TopLeft
                stringRectangle.X = 0
            Case AnchorPosition.BottomCenter, AnchorPosition.MiddleCenter, AnchorPosition.TopCenter
                stringRectangle.X = 0 + (scale * Me.Size.Width - imutiSize.Width) / 2
            Case Else
                stringRectangle.X = 0 + (scale * Me.Size.Width - imutiSize.Width)
        End Select
        ' Top, middle and bottom rows give Y offsets of zero, half the leftover height, or all of
        ' it.
        Select Case Me.Alignment
            Case AnchorPosition.TopLeft, AnchorPosition.TopCenter, AnchorPosition.TopRight
                stringRectangle.Y = 0
            Case AnchorPosition.MiddleLeft, AnchorPosition.MiddleCenter, AnchorPosition.MiddleRight
                stringRectangle.Y = 0 + (scale * Me.Size.Height - imutiSize.Height) / 2
            Case Else
                stringRectangle.Y = 0 + (scale * Me.Size.Height - imutiSize.Height)
        End Select
        ' Rounding up keeps the layout rectangle at least as large as the measured text, so
        ' DrawString does not wrap or clip it further.
        stringRectangle.Width = Math.Ceiling(imutiSize.Width)
        stringRectangle.Height = Math.Ceiling(imutiSize.Height)

        ' Measuring is done, so the scratch Graphics and bitmap are released before the real
        ' bitmap is made.
        measureGraphics.Dispose() : measureGraphics = Nothing
        measureBitmap.Dispose() : measureBitmap = Nothing

        ' The output bitmap has the same size as the scratch one, so the offsets computed above
        ' still apply.
        Dim scaledBitmap As New Bitmap(CType(scale * Me.Size.Width, Integer), CType(scale * Me.Size.Height, Integer))
        Dim scaledGraphics As Graphics = Graphics.FromImage(scaledBitmap)

        ' Single-bit text has no antialiasing, so glyph pixels are either full TextColor or left
        ' transparent.
        scaledGraphics.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixel
        scaledGraphics.CompositingQuality = Drawing.Drawing2D.CompositingQuality.AssumeLinear
        scaledGraphics.DrawString(Me.Content, viewFont, stringBrush, stringRectangle)

        Me.ScaledImages.Add(scaledBitmap)

        scaledGraphics.Dispose() : scaledGraphics = Nothing
        ' Only the local reference is cleared; the bitmap is not disposed because ScaledImages
        ' still holds it.
        scaledBitmap = Nothing
        stringBrush.Dispose() : stringBrush = Nothing
        viewFont.Dispose() : viewFont = Nothing

    End Sub
    Public Overrides Sub Paint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' --- draw 背景 
        Me.DrawOutline(e)

        ' Chips 24 pixels or smaller in either direction show a horizontal line instead of text; a
        ' 200 by 20 chip takes this path. The early return also skips MyBase.Paint.
        If Me.Bounds.Width <= 24 OrElse Me.Bounds.Height <= 24 Then
            Me.DrawMiddleLine(e)
            Return
        End If

        ' Text shrinks as LayerScale grows. A 12-point TextFont with LayerScale 2 draws at 6 points.
        Dim viewFont As Font = New Font(Me.TextFont.FontFamily, CType(Me.TextFont.Size / Me.LayerScale, Single), Me.TextFont.Style)
        Dim stringBrush As SolidBrush = New SolidBrush(Me.TextColor)

        ' Measuring with Bounds.Width as the limit wraps long text to the chip width, and the
        ' wrapped size drives the anchor offsets below.
        Dim imutiSize As SizeF = e.Graphics.MeasureString(Me.Content, viewFont, CType(Me.Bounds.Width, Integer))
        Dim stringRectangle As New Rectangle(0, 0, 0, 0)
        ' Same anchor rules as _CreateBitmap, but offset from Bounds. With Bounds.X 100, Width 200
        ' and text 80 wide, center gives X 160 and right gives X 220.
        Select Case Me.Alignment
            Case AnchorPosition.BottomLeft, AnchorPosition.MiddleLeft, AnchorPosition.TopLeft
                stringRectangle.X = Me.Bounds.X
            Case AnchorPosition.BottomCenter, AnchorPosition.MiddleCenter, AnchorPosition.TopCenter
                stringRectangle.X = CType(Me.Bounds.X + (Me.Bounds.Width - imutiSize.Width) / 2, Integer)
            Case Else
                stringRectangle.X = CType(Me.Bounds.X + (Me.Bounds.Width - imutiSize.Width), Integer)
        End Select
        ' CType rounds the fractional half-offsets to whole pixels.
        Select Case Me.Alignment
            Case AnchorPosition.TopLeft, AnchorPosition.TopCenter, AnchorPosition.TopRight
                stringRectangle.Y = Me.Bounds.Y
            Case AnchorPosition.MiddleLeft, AnchorPosition.MiddleCenter, AnchorPosition.MiddleRight
                stringRectangle.Y = CType(Me.Bounds.Y + (Me.Bounds.Height - imutiSize.Height) / 2, Integer)
            Case Else
                stringRectangle.Y = CType(Me.Bounds.Y + (Me.Bounds.Height - imutiSize.Height), Integer)
        End Select
        stringRectangle.Width = Math.Ceiling(imutiSize.Width)
        stringRectangle.Height = Math.Ceiling(imutiSize.Height)

        ' --- draw 文字
        e.Graphics.DrawString(Me.Content, viewFont, stringBrush, stringRectangle)

        ' The brush and scaled font are made on every Paint and freed here, so TextFont itself is
        ' never changed by painting.
        stringBrush.Dispose() : stringBrush = Nothing
        imutiSize = Nothing : stringRectangle = Nothing
        viewFont.Dispose() : viewFont = Nothing

        ' The base class paints after the outline and text, so anything it draws lies on top of
        ' them.
        MyBase.Paint(e)
    End Sub

    Private Sub DrawMiddleLine(ByVal e As System.Windows.Forms.PaintEventArgs)
        With e.Graphics
            Dim cr As New Pen(Me.TextColor)
            ' The line is a rectangle one pixel tall across the full width, at the vertical middle
            ' found by integer division: Y 50 and Height 20 put it at Y 60.
            .DrawRectangle(cr, Me.Bounds.X, Me.Bounds.Y + Me.Bounds.Height \ 2, Me.Bounds.Width, 1)
            cr.Dispose() : cr = Nothing
        End With
    End Sub

    Private Sub DrawOutline(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' A transparent outline color skips the whole outline, fill and border both.
        If Me.OutlineColor = Color.Transparent Then Return

        Dim outlineRect As Rectangle = Me.Bounds
        ' The margin shrinks as the port scale grows: IconMargin 8 at Scale 2 gives 2, so the
        ' outline reaches 2 pixels beyond Bounds on each side and grows 4 wider and taller.
        ' Assigning the Double to the Integer rectangle fields rounds it.
        Dim margin As Double = DiagramElement.Theme.IconMargin / Me.StartPort.Scale / 2
        outlineRect.X = outlineRect.X - margin
        outlineRect.Y = outlineRect.Y - margin
        outlineRect.Width = outlineRect.Width + margin * 2
        outlineRect.Height = outlineRect.Height + margin * 2
        Dim borderLine As LinearGradientBrush
        ' The gradient runs at 45 degrees from OutlineColor to a version 50 darker, spread over
        ' the enlarged rectangle.
        borderLine = New LinearGradientBrush(outlineRect, Me.OutlineColor, GraphicsUtil.AdjustBrightness(Me.OutlineColor, -50), 45)

        ' Every shape except fg_roundRect is built from polygon points. The rounded one
        ' uses a path with corner radius 10.
        ' The border is drawn 160 brighter than the fill so that the edge stands out from the
        ' gradient.
        Dim borderPen As New Pen(GraphicsUtil.AdjustBrightness(Me.OutlineColor, 160), 1)
        If Not Shape = OutlineShape.fg_roundRect Then
            ' Polygon shapes are filled and then stroked with the same points, so the border
            ' follows the fill edge exactly.
            Dim p As Point() = Me.GetOutlinePoints(outlineRect)
            e.Graphics.FillPolygon(borderLine, p)
            e.Graphics.DrawPolygon(borderPen, p)
        Else
            Using roundPath As GraphicsPath = GraphicsUtil.CreateRoundedRectPath(outlineRect, 10)
                e.Graphics.FillPath(borderLine, roundPath)
                e.Graphics.DrawPath(borderPen, roundPath)
            End Using
        End If


        borderPen.Dispose() : borderPen = Nothing
        borderLine.Dispose() : borderLine = Nothing
    End Sub

    ''' <summary>
    ''' Points run clockwise from the top-left. Any shape without a case here, fg_roundRect
    ''' included, returns Nothing, and DrawOutline sends fg_roundRect to the path branch
    ''' instead.
    ''' </summary>
    Private Function GetOutlinePoints(ByRef rect As Rectangle) As Point()
        ' Cut and notch sizes are rect.Width / Size.Width / 6 or rect.Height / Size.Height / 6.
        ' With rect.Width 120 and Size.Width 2 the cut is 10 pixels.
        Dim points As Point()
        Select Case Me.Shape
            Case OutlineShape.fg_tetragon
                ReDim points(3)
                points(0).X = rect.X
                points(0).Y = rect.Y
                points(1).X = rect.Right
                points(1).Y = rect.Y
                points(2).X = rect.Right
                points(2).Y = rect.Bottom
                points(3).X = rect.X
                points(3).Y = rect.Bottom
            Case OutlineShape.fg_lackTopLeft
                ReDim points(4)
                points(0).X = rect.X
                ' The missing corner is cut by joining a point below the top-left corner to a
                ' point to its right.
                points(0).Y = rect.Y + rect.Height / (Me.Size.Height) / 6
                points(1).X = rect.X + rect.Width / Me.Size.Width / 6
                points(1).Y = rect.Y
                points(2).X = rect.Right
                points(2).Y = rect.Y
                points(3).X = rect.Right
                points(3).Y = rect.Bottom
                points(4).X = rect.X
                points(4).Y = rect.Bottom
            Case OutlineShape.fg_lackTopRight
                ReDim points(4)
                points(0).X = rect.X
                points(0).Y = rect.Y
                points(1).X = rect.Right - rect.Width / (Me.Size.Width) / 6
                points(1).Y = rect.Y
                points(2).X = rect.Right
                points(2).Y = rect.Y + rect.Height / (Me.Size.Height) / 6
                points(3).X = rect.Right
                points(3).Y = rect.Bottom
                points(4).X = rect.X
                points(4).Y = rect.Bottom
            Case OutlineShape.fg_lackBottomRight
                ReDim points(4)
                points(0).X = rect.X
                points(0).Y = rect.Y
                points(1).X = rect.Right
                points(1).Y = rect.Y
                points(2).X = rect.Right
                ' This shape takes both cut distances from the width ratio, so its corner cut can
                ' differ from the height-based cuts of other shapes.
                points(2).Y = rect.Bottom - rect.Width / (Me.Size.Width) / 6
                points(3).X = rect.Right - rect.Width / (Me.Size.Width) / 6
                points(3).Y = rect.Bottom
                points(4).X = rect.X
                points(4).Y = rect.Bottom
            Case OutlineShape.fg_lacktBottomLeft
                ReDim points(4)
                points(0).X = rect.X
                points(0).Y = rect.Y
                points(1).X = rect.Right
                points(1).Y = rect.Y
                points(2).X = rect.Right
                points(2).Y = rect.Bottom
                points(3).X = rect.X + rect.Width / (Me.Size.Width) / 6
                points(3).Y = rect.Bottom
                points(4).X = rect.X
                points(4).Y = rect.Bottom - rect.Width / (Me.Size.Width) / 6
            Case OutlineShape.fg_ArrowLeft
                ReDim points(5)
                ' The left arrow keeps its tip at the left middle and has a notch cut inward at
                ' the right middle.
                points(0).X = rect.X + rect.Width / (Me.Size.Width) / 6
                points(0).Y = rect.Y
                points(1).X = rect.Right
                points(1).Y = rect.Y
                points(2).X = rect.Right - rect.Width / (Me.Size.Width) / 6
                points(2).Y = rect.Y + rect.Height / 2
                points(3).X = rect.Right
                points(3).Y = rect.Bottom
                points(4).X = rect.X + rect.Width / (Me.Size.Width) / 6
                points(4).Y = rect.Bottom
                points(5).X = rect.X
                ' (Bottom - Y) / 2 is half the height, so the tip sits at the vertical middle.
                points(5).Y = rect.Y + (rect.Bottom - rect.Y) / 2
            Case OutlineShape.fg_ArrowRight
                ReDim points(5)
                points(0).X = rect.X
                points(0).Y = rect.Y
                points(1).X = rect.Right - rect.Width / (Me.Size.Width) / 6
                points(1).Y = rect.Y
                points(2).X = rect.Right
                ' The right arrow's tip is at the right middle, and point 5 makes a matching notch
                ' at the left middle.
                points(2).Y = rect.Y + rect.Height / 2
                points(3).X = rect.Right - rect.Width / (Me.Size.Width) / 6
                points(3).Y = rect.Bottom
                points(4).X = rect.X
                points(4).Y = rect.Bottom
                points(5).X = rect.X + rect.Width / (Me.Size.Width) / 6
                points(5).Y = rect.Y + (rect.Bottom - rect.Y) / 2
            Case OutlineShape.fg_ArrowUp
                ReDim points(5)
                points(0).X = rect.X
                ' The up arrow has a peak at the top middle and a notch of the same depth at the
                ' bottom middle.
                points(0).Y = rect.Y + rect.Height / (Me.Size.Height) / 6
                points(1).X = rect.X + rect.Width / 2
                points(1).Y = rect.Y
                points(2).X = rect.Right
                points(2).Y = rect.Y + rect.Height / (Me.Size.Height) / 6
                points(3).X = rect.Right
                points(3).Y = rect.Bottom
                points(4).X = rect.X + rect.Width / 2
                points(4).Y = rect.Bottom - rect.Height / (Me.Size.Height) / 6
                points(5).X = rect.X
                points(5).Y = rect.Bottom
            Case OutlineShape.fg_ArrowBottom
                ReDim points(5)
                points(0).X = rect.X
                points(0).Y = rect.Y
                points(1).X = rect.X + rect.Width / 2
                ' The down arrow mirrors the up arrow, with the notch at the top middle and the
                ' tip at the bottom middle.
                points(1).Y = rect.Y + rect.Height / (Me.Size.Height) / 6
                points(2).X = rect.Right
                points(2).Y = rect.Y
                points(3).X = rect.Right
                points(3).Y = rect.Bottom - rect.Height / (Me.Size.Height) / 6
                points(4).X = rect.X + rect.Width / 2
                points(4).Y = rect.Bottom
                points(5).X = rect.X
                points(5).Y = rect.Bottom - rect.Height / (Me.Size.Height) / 6
            Case Else
                points = Nothing
        End Select
        Return points
    End Function

    ''' <summary>
    ''' Dispose releases whichever font is stored here at that time, including one assigned through
    ''' TextFont.
    ''' </summary>
    Dim _textFont As Font
#Region "--- text 文字内容 ---"
    Public Property TextFont As Font
        Get
            Return Me._textFont
        End Get
        Set(ByVal value As Font)
            Me._textFont = value
        End Set
    End Property

    ''' <summary>
    ''' Paint and _CreateBitmap both draw this string as is; the constructor with text stores it
    ''' before the theme defaults run.
    ''' </summary>
    Dim _content As String
    Public Property Content As String
        Get
            Return Me._content
        End Get
        Set(ByVal value As String)
            Me._content = value
        End Set
    End Property

    Dim _textColor As Color
    Public Property TextColor As Color
        Get
            Return Me._textColor
        End Get
        Set(ByVal value As Color)
            Me._textColor = value
        End Set
    End Property

    ''' <summary>
    ''' Used as the light end of the outline gradient, and brightened by 160 for the border pen.
    ''' </summary>
    Dim _outlineColor As Color
    Public Property OutlineColor As Color
        Get
            Return Me._outlineColor
        End Get
        Set(ByVal value As Color)
            Me._outlineColor = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Read by both painting paths to choose the text position among the nine anchors.
    ''' </summary>
    Dim _alignment As AnchorPosition
    Public Property Alignment As TextOverlay.AnchorPosition
        Get
            Return Me._alignment
        End Get
        Set(ByVal value As TextOverlay.AnchorPosition)
            Me._alignment = value
        End Set
    End Property

    Dim _shape As OutlineShape
    Public Property Shape As OutlineShape
        Get
            Return Me._shape
        End Get
        Set(ByVal value As OutlineShape)
            Me._shape = value
        End Set
    End Property

    Private Const CornerRatio As Integer = 6

End Class
