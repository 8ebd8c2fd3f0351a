''' <summary>
''' Paints the start-position overlay as a three-by-three grid of cells around one point of a
''' NodeGraph view. DrawOverlay computes the scaled position and cell size once and calls DrawCell
''' for each of the nine GridPartitioner cells, alternating colours so corners and centre use
''' primaryColor and edge middles use secondaryColor. DrawCell places each cell through
''' DiagramElement.ComputeBounds, skips cells outside the clip region, darkens cells with no items,
''' paints a bevelled frame and adds hint labels on the cell's outer sides through DrawHotKeyLabel.
''' </summary>
Public Class StartPositionOverlayPainter
    ''' <summary>
    ''' Which side of a cell a hint label goes on; DrawHotKeyLabel puts the text 20 pixels outside
    ''' that side, centred along it.
    ''' </summary>
    Private Enum LabelPlacement
        Left = 0
        Right = 1
        Top = 2
        Bottom = 3
    End Enum

    'レイヤーを描画します。
    Public Sub DrawOverlay(ByVal e As Windows.Forms.PaintEventArgs, ByVal grid As GridPartitioner, ByVal baseX As Integer, ByVal baseY As Integer, ByVal pointX As Integer, ByVal pointY As Integer, ByVal ratio As Double, ByVal graph As NodeGraph, ByVal primaryColor As System.Drawing.Color, ByVal secondaryColor As System.Drawing.Color, ByVal hint As ShortcutLabel.HintState, ByVal font As System.Drawing.Font)
        Dim cellHeight As Double, cellWidth As Double

        ' Both coordinates come from the base, the point, the graph's offset, zoom and scale, and
        ' ratio. They are computed once and shared by all nine cells, so only the cell bounds
        ' differ between DrawCell calls.
        Dim nextX As Integer = CInt(GraphicsUtil.ComputeNextValue(baseX, pointX, graph.OffsetX, graph.Zoom, graph.Scale, ratio))
        Dim nextY As Integer = CInt(GraphicsUtil.ComputeNextValue(baseY, pointY, graph.OffsetY, graph.Zoom, graph.Scale, ratio))

        cellWidth = graph.GetCellWidth()
        cellHeight = graph.GetCellHeight()

        Call Me.DrawCell(e, grid, baseX, baseY, graph, nextX, nextY, cellWidth, cellHeight, GridPartitioner.GridCell.TopLeft, primaryColor, hint, font)
        Call Me.DrawCell(e, grid, baseX, baseY, graph, nextX, nextY, cellWidth, cellHeight, GridPartitioner.GridCell.TopCenter, secondaryColor, hint, font)
        Call Me.DrawCell(e, grid, baseX, baseY, graph, nextX, nextY, cellWidth, cellHeight, GridPartitioner.GridCell.TopRight, primaryColor, hint, font)
        Call Me.DrawCell(e, grid, baseX, baseY, graph, nextX, nextY, cellWidth, cellHeight, GridPartitioner.GridCell.MiddleLeft, secondaryColor, hint, font)
        Call Me.DrawCell(e, grid, baseX, baseY, graph, nextX, nextY, cellWidth, cellHeight, GridPartitioner.GridCell.MiddleCenter, primaryColor, hint, font)
        Call Me.DrawCell(e, grid, baseX, baseY, graph, nextX, nextY, cellWidth, cellHeight, GridPartitioner.GridCell.MiddleRight, secondaryColor, hint, font)
        Call Me.DrawCell(e, grid, baseX, baseY, graph, nextX, nextY, cellWidth, cellHeight, GridPartitioner.GridCell.BottomLeft, primaryColor, hint, font)
        Call Me.DrawCell(e, grid, baseX, baseY, graph, nextX, nextY, cellWidth, cellHeight, GridPartitioner.GridCell.BottomCenter, secondaryColor, hint, font)
        Call Me.DrawCell(e, grid, baseX, baseY, graph, nextX, nextY, cellWidth, cellHeight, GridPartitioner.GridCell.BottomRight, primaryColor, hint, font)
    End Sub

    Private Sub DrawCell(ByVal e As Windows.Forms.PaintEventArgs, ByVal grid As GridPartitioner, ByVal baseX As Integer, ByVal baseY As Integer, ByVal graph As NodeGraph, ByVal nextX As Integer, ByVal nextY As Integer, ByVal cellWidth As Double, ByVal cellHeight As Double, ByVal cell As GridPartitioner.GridCell, ByVal baseColor As System.Drawing.Color, ByVal hint As ShortcutLabel.HintState, ByVal font As System.Drawing.Font)
        Dim brightnessOffset As Integer = 0
        Dim cellBounds As Drawing.Rectangle = grid.GetCellBounds(cell)

        ' grid(cell) holds the items in that cell; when it is empty an extra -130 is passed to
        ' every AdjustBrightness call below, darkening the fill, pens, frame and labels of that
        ' cell.
        Dim itemCount = grid(cell).Count

        If (itemCount = 0) Then
            brightnessOffset = -130
        End If

        Dim posX As Double = nextX
        Dim posY As Double = nextY

        Dim heightValue As Double = cellHeight
        Dim widthValue As Double = cellWidth
        Dim scaleValue As Double = graph.Scale

        Dim originX As Double = baseX
        Dim originY As Double = baseY

        Dim anchorXValue As Double = NodeGraph.AnchorX
        Dim anchorYValue As Double = NodeGraph.AnchorY

        Dim offsetXValue As Double = graph.OffsetX
        Dim offsetYValue As Double = graph.OffsetY
        Dim zoomValue As Double = graph.Zoom

        Dim cellX = cellBounds.X
        Dim cellY = cellBounds.Y

        Dim drawBounds As Drawing.Rectangle
        Dim frameColor As Drawing.Color
        Dim hotKeyText As String

        ' All view parameters are widened to Double before ComputeBounds maps the cell to screen
        ' coordinates, using the cell's own position and size from GetCellBounds.
        drawBounds = DiagramElement.ComputeBounds(posX, posY, heightValue, widthValue, scaleValue, originX, originY, anchorXValue, anchorYValue, offsetXValue, offsetYValue, zoomValue, cellX, cellY, New Drawing.Size(cellBounds.Width, cellBounds.Height))

        ' Intersect returns an empty rectangle when there is no overlap, so cells wholly outside
        ' the visible clip region are skipped before any brush is created or label measured.
        If Drawing.RectangleF.Intersect(e.Graphics.VisibleClipBounds, drawBounds) = Drawing.Rectangle.Empty Then
            Return
        End If

        'レイヤーの色を決定する。
        frameColor = GraphicsUtil.AdjustBrightness(baseColor, brightnessOffset)

        ' Worked offsets: for a cell with items the fill (alpha 50) and light pen use +40, the
        ' dark pen -75 and the frame 0; for an empty cell these become -90, -205 and -130. All
        ' four objects are disposed at End Using.
        Using fill As New Drawing.SolidBrush(Drawing.Color.FromArgb(50, (GraphicsUtil.AdjustBrightness(baseColor, 40 + brightnessOffset)))), light As New Drawing.Pen(GraphicsUtil.AdjustBrightness(baseColor, 40 + brightnessOffset)), dark As New Drawing.Pen(GraphicsUtil.AdjustBrightness(baseColor, -75 + brightnessOffset)), frame As New Drawing.Pen(frameColor)
            e.Graphics.FillRectangle(fill, drawBounds.X - 1, drawBounds.Y - 1, drawBounds.Width, drawBounds.Height)
            ' The light edge one pixel up-left and the dark edge one pixel down-right of the frame
            ' give a bevel; the frame is drawn last on the exact bounds so it stays on top.
            e.Graphics.DrawRectangle(light, drawBounds.X - 1, drawBounds.Y - 1, drawBounds.Width, drawBounds.Height)
            e.Graphics.DrawRectangle(dark, drawBounds.X + 1, drawBounds.Y + 1, drawBounds.Width, drawBounds.Height)

            e.Graphics.DrawRectangle(frame, drawBounds)
        End Using

        Select Case (hint)
            Case ShortcutLabel.HintState.Numbers
                ' The cell's enum value is the character index, so it must be 0 to 8; value 0
                ' takes the first character. Any other hint state gives an empty label, which is
                ' still measured and drawn.
                hotKeyText = "123456789".Substring(cell, 1)
            Case ShortcutLabel.HintState.Letters
                hotKeyText = "ZXCASDQWE".Substring(cell, 1)
            Case Else
                hotKeyText = ""
        End Select

        'ホットキーを表示する。
        Select Case (cell)
            Case GridPartitioner.GridCell.TopLeft
                'テンキー7
                Call Me.DrawHotKeyLabel(e, LabelPlacement.Top, drawBounds, hotKeyText, frameColor, font)
                Call Me.DrawHotKeyLabel(e, LabelPlacement.Left, drawBounds, hotKeyText, frameColor, font)
            Case GridPartitioner.GridCell.TopCenter
                'テンキー8
                Call Me.DrawHotKeyLabel(e, LabelPlacement.Top, drawBounds, hotKeyText, frameColor, font)

            Case GridPartitioner.GridCell.TopRight
                'テンキー9
                Call Me.DrawHotKeyLabel(e, LabelPlacement.Top, drawBounds, hotKeyText, frameColor, font)
                Call Me.DrawHotKeyLabel(e, LabelPlacement.Right, drawBounds, hotKeyText, frameColor, font)

            Case GridPartitioner.GridCell.MiddleLeft
                'テンキー4
                Call Me.DrawHotKeyLabel(e, LabelPlacement.Left, drawBounds, hotKeyText, frameColor, font)

            Case GridPartitioner.GridCell.MiddleCenter
                'テンキー5

            Case GridPartitioner.GridCell.MiddleRight
                'テンキー6
                Call Me.DrawHotKeyLabel(e, LabelPlacement.Right, drawBounds, hotKeyText, frameColor, font)

            Case GridPartitioner.GridCell.BottomLeft
                'テンキー1
                Call Me.DrawHotKeyLabel(e, LabelPlacement.Bottom, drawBounds, hotKeyText, frameColor, font)
                Call Me.DrawHotKeyLabel(e, LabelPlacement.Left, drawBounds, hotKeyText, frameColor, font)

            Case GridPartitioner.GridCell.BottomCenter
                'テンキー2
                Call Me.DrawHotKeyLabel(e, LabelPlacement.Bottom, drawBounds, hotKeyText, frameColor, font)

            Case GridPartitioner.GridCell.BottomRight
                'テンキー3
                Call Me.DrawHotKeyLabel(e, LabelPlacement.Bottom, drawBounds, hotKeyText, frameColor, font)
                Call Me.DrawHotKeyLabel(e, LabelPlacement.Right, drawBounds, hotKeyText, frameColor, font)

        End Select
    End Sub

    'ホットキーを描画する
    Private Sub DrawHotKeyLabel(ByVal e As Windows.Forms.PaintEventArgs, ByVal placement As LabelPlacement, ByVal bounds As Drawing.Rectangle, ByVal text As String, ByVal color As Drawing.Color, ByVal font As Drawing.Font)
        ' Worked Top example: bounds X 100, Top 50, Width 60 and text 10 by 12 give X = 100 + (60
        ' - 10) / 2 = 125 and Y = 50 - 12 - 20 = 18.
        Dim textSize As Drawing.SizeF = e.Graphics.MeasureString(text, font)
        Dim position As Drawing.Point

        ' Bottom and Right add a fixed 20-pixel gap without the text size, because the text grows
        ' away from that edge; Left and Top subtract the text size as well so the text ends 20
        ' pixels before the edge.
        Select Case (placement)
            Case LabelPlacement.Bottom
                '下
                position.X = CInt(bounds.X + (bounds.Width - textSize.Width) / 2)
                position.Y = bounds.Bottom + 20

            Case LabelPlacement.Left
                '左

                position.X = CInt(bounds.X - textSize.Width - 20)
                position.Y = CInt(bounds.Y + (bounds.Height - textSize.Height) / 2)

            Case LabelPlacement.Top
                '上

                position.X = CInt(bounds.X + (bounds.Width - textSize.Width) / 2)
                position.Y = CInt(bounds.Top - textSize.Height - 20)

            Case LabelPlacement.Right
                '右

                position.X = bounds.Right + 20
                position.Y = CInt(bounds.Y + (bounds.Height - textSize.Height) / 2)
        End Select

        ' The label colour is the cell's frame colour, so labels of empty cells are darkened with
        ' them; the brush is disposed after each label.
        Using textBrush As New Drawing.SolidBrush(color)
            e.Graphics.DrawString(text, font, textBrush, position)
        End Using

        font = Nothing
    End Sub
End Class
