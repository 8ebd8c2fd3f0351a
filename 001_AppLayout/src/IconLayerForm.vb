' Draws a layered, zoomable icon graph on a form and turns its input into events. Each Paint asks
' the current NodeGraph to lay out its visible nodes into a list and sorts them with the depth
' comparer. It then draws them in turn, laying a fade veil over the form whenever the depth drops,
' and adds the grid, overlays, radar, caption, help and debug text chosen by the shared
' AppSettings. Mouse, wheel, close and graph events are raised again as this form's own events, so
' outside code drives PanX, PanY and the drag properties. Settings must be assigned before the
' form lays out or paints, because RefreshLayout, Paint and every drawing helper read it;
' assigning CurrentItem rebuilds the GridPartitioner and empties the history.
Imports System.Drawing.Drawing2D

Public Class IconLayerForm

    ''' <summary>
    ''' Paint sorts the laid-out nodes with this comparer and draws a fade veil each time Depth
    ''' falls between neighbours, so the layering of veils follows the order this comparer gives.
    ''' </summary>
    Private SortTips As New DepthComparer

    ''' <summary>
    ''' 現在表示しているページ
    ''' </summary>
    ''' <remarks></remarks>
    Private WithEvents _activeTips As NodeGraph

    ''' <summary>
    ''' When True, Paint builds the background grid from CustomPatternItem and CustomPatternScale
    ''' instead of the current graph's own offset, zoom and scale.
    ''' </summary>
    Public Property UseCustomPattern As Boolean

    Public Property CustomPatternItem As NodeGraph

    Public Property CustomPatternScale As Double

    ''' <summary>
    ''' Rebuilt by RefreshView and SetViewport, and handed to the overlay painter when ShowMiniMap
    ''' is on.
    ''' </summary>
    Public Property ActiveViewState As GridPartitioner

    ''' <summary>
    ''' Created in the constructor so that RefreshView can clear it on every page change.
    ''' </summary>
    Public Property ViewStateHistory As Stack(Of GridPartitioner)

    Public Property ShowMiniMap As Boolean

    ''' <summary>
    ''' Its DisplayText fills the close line of both help panels; Nothing shows an empty binding.
    ''' </summary>
    Public Property CloseItemInfo As ShortcutLabel

    ''' <summary>
    ''' DragStart and DragEnd may be in any order, since DragDraw puts the corners in order before
    ''' drawing.
    ''' </summary>
    Public Property DragStart As Point

    Public Property DragEnd As Point

    ''' <summary>
    ''' 現在ドラッグ中かどうかのフラグ値
    ''' </summary>
    ''' <remarks></remarks>
    Public Property IsSelecting As Boolean = False

    ''' <summary>
    ''' ドラッグ中の場所
    ''' </summary>
    ''' <remarks></remarks>
    Public Property SelectionRect As Rectangle = Nothing

    ''' <summary>
    ''' Passed straight to NodeGraph.Layout on each paint to choose which nodes enter the draw list.
    ''' </summary>
    Public Property IncludeHidden As Boolean = False

    Private Shared _settings As AppSettings

    ''' <summary>
    ''' Shared across every instance. The setter reads GridVisible and FogDensity at once, so the
    ''' value must not be Nothing. It copies them, so later changes to those fields take effect only
    ''' after Settings is assigned again.
    ''' </summary>
    Public Shared Property Settings As AppSettings
        Get
            Return _settings
        End Get
        Set(ByVal value As AppSettings)
            _settings = value
            ShowBackground = _settings.GridVisible
            FadeFactor = _settings.FogDensity
        End Set
    End Property

    ''' <summary>
    ''' True until Settings is first assigned, and then a copy of GridVisible.
    ''' </summary>
    Public Shared Property ShowBackground As Boolean = True

    ''' <summary>
    ''' Multiplied by a layer's Scale in DrawFade to give the veil's alpha.
    ''' </summary>
    Public Shared Property FadeFactor As Double

    ''' <summary>
    ''' 現在のスクロールX座標
    ''' </summary>
    ''' <remarks></remarks>
    Public Property PanX As Double

    ''' <summary>
    ''' 現在のスクロールY座標
    ''' </summary>
    ''' <remarks></remarks>
    Public Property PanY As Double

    ''' <summary>
    ''' 現在表示しているページ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property CurrentItem As NodeGraph
        Get
            Return Me._activeTips
        End Get
        Set(ByVal value As NodeGraph)
            Me._activeTips = value
            ' Assigning Nothing keeps the old bounds, partitioner and history; any other graph
            ' runs RefreshView.
            If Not Me._activeTips Is Nothing Then
                Me.RefreshView()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Needs a non-null current graph, because GetBounds is called on it. It stores the content
    ''' bounds, gives NodeGraph the form size, builds a new partitioner over the graph and then
    ''' empties the history, so no partitioner from an earlier page is left to go back to.
    ''' </summary>
    Public Sub RefreshView()
        Me.ContentBounds = Me._activeTips.GetBounds()

        NodeGraph.SetViewSize(Me.Width, Me.Height)

        Me.ActiveViewState = New GridPartitioner(Me._activeTips)

        Me.ViewStateHistory.Clear()
    End Sub

    ''' <summary>
    ''' Set by RefreshLayout to form size × PerspectiveXRatio/YRatio; it is the anchor used in
    ''' ScreenToItem and the grid phase.
    ''' </summary>
    Public Property ViewWidth As Double

    Public Property ViewHeight As Double

    ''' <summary>
    ''' 現在のすべての画像表示をする表示領域
    ''' </summary>
    ''' <remarks></remarks>
    Public Property ContentBounds As Rectangle

    ''' <summary>
    ''' Alpha of the focus caption. CaptionTimer raises it by 50 per tick and clamps it at 255, so
    ''' from 0 it goes 50, 100, 150, 200, 250, then 255 on the sixth tick. A negative value hides
    ''' the caption.
    ''' </summary>
    Public Property FadeAlpha As Integer

#Region "イベント"

    Public Event WheelMoved As MouseWheelCallback
    ''' <summary>
    ''' Hides Form.Closing; raised from FormClosing after the close is cancelled.
    ''' </summary>
    Public Shadows Event Closing As ClosingCallback
    Public Event MouseMoved As MouseMoveCallback
    Public Event MouseClicked As MouseClickCallback

    ''' <summary>
    ''' 画面の表示内容を変更したときに発生するイベント
    ''' </summary>
    ''' <remarks></remarks>
    Public Event Refreshed As RefreshedCallback

    Public Event ItemChosen As ItemChosenCallback

    Public Event TipsUpdated As TipsUpdatedCallback

#End Region

#Region "イベント関連"

    ''' <summary>
    ''' With TransparencyKey equal to BackColor, every pixel painted exactly in BackColor becomes
    ''' see-through, including the parts of the grid gradient that reach the edge colour.
    ''' </summary>
    Private Sub IconLayerForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.BackColor = Settings.BackgroundColor
        Me.TransparencyKey = Settings.BackgroundColor
    End Sub

    Private Sub IconLayerForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Static isClosed As Boolean = False
        If Not isClosed Then
            isClosed = True
        End If
    End Sub

    ''' <summary>
    ''' Every close except Application.Exit is cancelled and passed on through Closing, so the form
    ''' stays alive and listeners decide what happens; only ApplicationExitCall lets it really
    ''' close.
    ''' </summary>
    Private Sub IconLayerForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason <> CloseReason.ApplicationExitCall Then
            e.Cancel = True
            RaiseEvent Closing(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Gives NodeGraph the form size before the first paint.
    ''' </summary>
    Private Sub IconLayerForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        NodeGraph.SetViewSize(Me.Width, Me.Height)
    End Sub

    Private Sub IconLayerForm_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        RaiseEvent MouseClicked(sender, e)
    End Sub

    Private Sub IconLayerForm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        RaiseEvent MouseMoved(sender, e)
    End Sub

    Private Sub IconLayerForm_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        RaiseEvent WheelMoved(sender, e)
    End Sub

    Private Sub IconLayerForm_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Start time of this paint, read later for the fps readout.
        Dim dt As System.DateTime = Now

        Dim shtList As New List(Of NodeGraph)
        Dim chkDeep As Integer = 99999
        ' Built on every paint but used only when ShowMiniMap is on.
        Dim tTipsLayer As New StartPositionOverlayPainter()
        Dim shtLen As Integer

        ' With no graph, nothing is drawn over the form's own background.
        If Me._activeTips Is Nothing Then
            Return
        End If

        ' Fills shtList with the nodes to draw at the current pan and the graph's own Scale.
        Me._activeTips.Layout(Me.PanX, Me.PanY, Me._activeTips.Scale, shtList, Me.IncludeHidden)

        shtList.Sort(Me.SortTips)

        e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

        e.Graphics.CompositingQuality = Drawing2D.CompositingQuality.HighSpeed

        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed

        Dim oldTips As NodeGraph
        ' Holds the node whose Scale sets the strength of the next veil; it starts at the first
        ' sorted entry.
        oldTips = shtList(0)

        shtLen = 0
        ' Example: with depths 3, 3, 2, 0 no veil is drawn for the second 3. At 2 a veil uses the
        ' first depth-3 node's Scale, and at 0 a veil uses the depth-2 node's Scale, so deeper
        ' layers are veiled more times.
        For Each shp In shtList
            If shp.Depth < oldTips.Depth Then
                Me.DrawFade(e, oldTips.Scale)
                oldTips = shp
            End If
            ' The grid is painted when a depth-0 node with positive Scale is reached, so it lies
            ' over the veiled deeper layers and under that node.
            If shp.Depth = 0 AndAlso shp.Scale > 0 AndAlso ShowBackground Then
                If Me.UseCustomPattern Then
                    Me.DrawBackground(e, Me.CustomPatternItem, Me.CustomPatternScale)
                Else
                    Me.DrawBackground(e)
                End If
            End If

            ' A non-Normal node below the top level is drawn in two cases: it is in 下位 mode and
            ' its Root is the current Focus, or it is in 下位 mode with a Root whose StartPort is in
            ' this paint's list. Every other such node jumps to NoDraw.
            If shp.Depth <> 0 AndAlso shp.Mode <> NodeGraph.NodeMode.Normal Then
                If shp.Mode = NodeGraph.NodeMode.下位 AndAlso (shp.Root Is Me.CurrentItem.Focus) Then GoTo Draw
                If shp.Mode <> NodeGraph.NodeMode.下位 OrElse shp.Root Is Nothing OrElse Not shtList.Contains(shp.Root.StartPort) Then GoTo NoDraw
            End If

Draw:
            ' shtLen counts every entry, including the skipped ones, so it is this node's index in
            ' shtList.
            shp.Draw(e, shtList, shtLen)
NoDraw:
            ' NoDraw skips only the node itself; the overlay check and the index count still run.
            If shp.Depth = 0 AndAlso shp.Scale > 0 AndAlso Me.ShowMiniMap Then
                tTipsLayer.DrawOverlay(e, Me.ActiveViewState, CInt(Me.PanX), CInt(Me.PanY), CInt(Me.ViewWidth), CInt(Me.ViewHeight), Settings.PerspectivePower, Me.CurrentItem, Settings.TenkeyOddColor, Settings.TenkeyEvenColor, Settings.TenkeyGuidanceType, Settings.TenkeyFont)
            End If

            shtLen = shtLen + 1
        Next

        ' Drawn after all nodes, so the rubber band stays on top.
        If Me.IsSelecting Then
            Me.DragDraw(e, Me.DragStart, Me.DragEnd, Me.BackColor)
        End If

        Dim zExtend As CrosshairRenderer
        If Settings.CenterGuideVisible Then
            zExtend = New CrosshairRenderer()
            zExtend.DrawCrosshair(e, Settings.CenterGuideColor, Me.BackColor)
        End If

        If Not Me.SelectionRect.IsEmpty Then
            Me.DrawDragRectangle(e)
        End If

        Dim bottomRight As Point
        Dim radar As MiniMap
        Dim topLeft As Point
        Dim radarRect As Rectangle
        ' Skipped when Scale is 0, because ScreenToItem divides by Scale. The screen corners (0,0)
        ' and (Width,Height) are turned into item cells to give the area marked on the radar.
        If Me.CurrentItem.Scale <> 0 AndAlso Settings.RadarVisible Then
            topLeft = Me.ScreenToItem(0, 0)
            bottomRight = Me.ScreenToItem(Me.Width, Me.Height)
            radarRect = New Rectangle(topLeft.X, topLeft.Y, bottomRight.X - topLeft.X, bottomRight.Y - topLeft.Y)
            radar = New MiniMap()
            radar.DrawMiniMap(e, Me.CurrentItem, radarRect, Settings.RadarBlipColor, Settings.RadarVisibleAreaColor, Settings.RadarBackColor, Settings.RadarPosition, Settings.RadarWidth)
        End If

        If Settings.TitleVisible Then
            LabelPainter.DrawLabel(e, Me.CurrentItem.Title, Me.Width, Me.Height)
        End If

        ' Centred on the form's middle, moved down by CaptionOffsetY, with both colours taken at
        ' the current FadeAlpha.
        If Me._activeTips.Focus IsNot Nothing AndAlso TypeOf Me._activeTips.Focus Is IconItem AndAlso Me.FadeAlpha >= 0 Then
            Me.DrawCaption(e, Me.Width / 2, Me.Height / 2 + Settings.CaptionOffsetY, CType(Me._activeTips.Focus, IconItem).DisplayName, Color.FromArgb(Me._FadeAlpha, Settings.CaptionForeColor), Color.FromArgb(Me._FadeAlpha, Settings.CaptionBackColor))
        End If

        If Settings.GuidanceVisible Then
            ' In コンテキストメニュー mode the four-line help replaces the full twelve-line one.
            If Me.CurrentItem.Mode = NodeGraph.NodeMode.コンテキストメニュー Then
                Me.DrawHelpRightContext(e)
            Else
                Me.DrawHelpLeftContext(e)
            End If
        End If

        If Settings.DebugStatus <> AppSettings.DebugLevel.None Then
            Dim flNum As String = "x" & Me._PanX.ToString("F1")
            Dim flNum2 As String = "y" & Me._PanY.ToString("F1")
            Dim flKei As String = "z" & Me.CurrentItem.Scale.ToString("F2")
            ' Measures from the start of this paint to this point, so the value reflects the
            ' drawing time spent so far, not the interval between frames.
            Dim flKei3 As String = "fps" & (1000.0 / (Now - dt).TotalMilliseconds).ToString("F1")
            Dim shtBuilder As System.Text.StringBuilder
            shtBuilder = New System.Text.StringBuilder()
            Dim kibaY As Double = 0
            Select Case Settings.DebugStatus
                Case AppSettings.DebugLevel.z
                    shtBuilder.Append(flKei)
                    kibaY = 20
                Case AppSettings.DebugLevel.fps
                    shtBuilder.Append(flKei3)
                    kibaY = 25
                Case AppSettings.DebugLevel.zFps
                    shtBuilder.Append(flKei)
                    shtBuilder.Append(" ")
                    shtBuilder.Append(flKei3)
                    kibaY = 40
                Case AppSettings.DebugLevel.zFpsXY
                    shtBuilder.Append(flNum)
                    shtBuilder.Append(flNum2)
                    shtBuilder.Append(" ")
                    shtBuilder.Append(flKei)
                    shtBuilder.Append(flKei3)
                    kibaY = 75

            End Select
            ' DrawCaption centres on x. kibaY grows with the string chosen above (20
            ' to 75), so longer readouts stay clear of the left edge.
            Me.DrawCaption(e, kibaY, Me.Height / 2, shtBuilder.ToString, Color.Black, Color.White)

        End If

        ' Clears the references once drawing ends.
        shtList = Nothing
        oldTips = Nothing

    End Sub

#End Region

#Region "描画"

    ''' <summary>
    ''' Uses the current graph's own offset, zoom and scale for the grid.
    ''' </summary>
    Private Sub DrawBackground(ByVal e As PaintEventArgs)
        Me.DrawBackground(e, Me.CurrentItem, Me.CurrentItem.Scale)
    End Sub

    ''' <summary>
    ''' The brush blends from GridColor at the centre to BackColor at the form's corners.
    ''' FocusScales of 0.6 keep the full grid colour over the middle 60%, so the bands fade out
    ''' towards the edges.
    ''' </summary>
    Private Sub DrawBackground(ByVal e As PaintEventArgs, ByVal item As NodeGraph, ByVal depthScale As Double)
        Dim gridBrush As PathGradientBrush
        Dim gridPen As Pen
        Dim startX, startY As Double
        Dim corners(3) As Point
        corners(0).X = 0
        corners(0).Y = 0
        corners(1).X = Me.Width
        corners(1).Y = 0
        corners(2).X = Me.Width
        corners(2).Y = Me.Height
        corners(3).X = 0
        corners(3).Y = Me.Height
        gridBrush = New PathGradientBrush(corners)
        gridBrush.CenterColor = Settings.GridColor
        Dim nextX, nextY, cellSize As Double
        gridBrush.SurroundColors = New Color() {Me.BackColor}
        gridBrush.FocusScales = New PointF(0.6F, 0.6F)
        ' The pan position is mapped through ComputeNextValue; taking it Mod cellSize below keeps
        ' only the phase within one cell, so the bands scroll smoothly.
        nextX = GraphicsUtil.ComputeNextValue(Me.PanX, Me.ViewWidth, item.OffsetX, item.Zoom, depthScale, Settings.PerspectivePower)
        nextY = GraphicsUtil.ComputeNextValue(Me.PanY, Me.ViewHeight, item.OffsetY, item.Zoom, depthScale, Settings.PerspectivePower)
        ' Example: IconMargin 10, IconSize 40, Zoom 1, depthScale 1 and PerspectivePower 0.5 give
        ' cellSize 50/0.5 = 100 px. The start is then offset by 10/0.5/2 = 10 px, and the bands
        ' are 100 px wide every 200 px.
        cellSize = (Settings.IconMargin + Settings.IconSize) * item.Zoom / (depthScale * Settings.PerspectivePower)
        startX = nextX Mod cellSize + Settings.IconMargin / (depthScale * Settings.PerspectivePower) / 2
        startY = nextY Mod cellSize + Settings.IconMargin / (depthScale * Settings.PerspectivePower) / 2
        gridPen = New Pen(gridBrush)
        ' The step of two cells draws one-cell-wide bands on every other cell. A For step of 0
        ' never advances, so bands closer than that are not drawn.
        If CInt(cellSize * 2) <> 0 Then
            For lineX As Integer = CInt(startX) To Me.Width Step CInt(cellSize * 2)
                e.Graphics.DrawRectangle(gridPen, lineX, 0, CInt(cellSize), Me.Height)
            Next
            For lineY As Integer = CInt(startY) To Me.Height Step CInt(cellSize * 2)
                e.Graphics.DrawRectangle(gridPen, 0, lineY, Me.Width, CInt(cellSize))
            Next
        End If
        ' The pen and the brush are created on every paint, so both are disposed here.
        gridPen.Dispose()
        gridPen = Nothing
        gridBrush.Dispose()
        gridBrush = Nothing
    End Sub

    Private Sub DrawFade(ByVal e As PaintEventArgs, ByVal depthScale As Double)
        ' Example: a Scale of 2 with FadeFactor 60 gives alpha 120, while Scale 5 gives 300,
        ' clamped to 255. Clamping is needed because Color.FromArgb rejects alpha outside 0–255.
        Dim alpha As Integer = CInt(depthScale * FadeFactor)
        If alpha <= 0 Then
            alpha = 0
        ElseIf alpha > 255 Then
            alpha = 255
        End If
        Dim fadeBrush As New SolidBrush(Color.FromArgb(alpha, Me.BackColor))
        ' Covers the whole form with BackColor at that alpha, fading everything drawn so far
        ' towards the background.
        e.Graphics.FillRectangle(fadeBrush, 0, 0, Me.Width, Me.Height)
        If fadeBrush IsNot Nothing Then
            fadeBrush.Dispose()
            fadeBrush = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Draws the text in a pill centred on (x, y). The outer pill is made of two half-discs and a
    ''' rectangle; an inner pill, with a shadow copy offset by 1 px, sits inside it, and the text
    ''' goes on top. Example: for 100×20 text with pad 8, the outer pill is 36 px tall and the text
    ''' is drawn 8 px in from its top-left corner.
    ''' </summary>
    Private Sub DrawCaption(ByVal e As PaintEventArgs, ByVal x As Double, ByVal y As Double, ByVal caption As String, ByVal foreClr As Color, ByVal backClr As Color)
        Dim fillBrush, shadowBrush, outerBrush As SolidBrush
        Dim pad As Integer
        Dim fmt As New StringFormat()
        pad = 8
        fmt.Alignment = StringAlignment.Center
        fmt.LineAlignment = StringAlignment.Center
        fmt.Trimming = StringTrimming.None
        fmt.FormatFlags = StringFormatFlags.NoFontFallback
        Dim innerPath, shadowPath, outerPath As GraphicsPath
        Dim textSize As SizeF = e.Graphics.MeasureString(caption, Settings.CaptionFont)
        ' Moves x and y from the centre to the top-left of the measured text, which all the shapes
        ' below use as their origin.
        x -= textSize.Width / 2
        y -= textSize.Height / 2
        outerBrush = New SolidBrush(GraphicsUtil.AdjustBrightness(backClr, 100))
        outerPath = New GraphicsPath()
        outerPath.FillMode = FillMode.Winding
        Dim mtx As Matrix
        outerPath.AddPie(New Rectangle(CInt(x), CInt(y), CInt(textSize.Height + pad * 2), CInt(textSize.Height + pad * 2)), 90, 180)
        outerPath.AddRectangle(New Rectangle(CInt(x + textSize.Height / 2 + pad / 2), CInt(y), CInt(textSize.Width - textSize.Height + pad / 2), CInt(textSize.Height + pad * 2)))
        outerPath.AddPie(New Rectangle(CInt(x + textSize.Width - textSize.Height - 1), CInt(y), CInt(textSize.Height + pad * 2), CInt(textSize.Height + pad * 2)), 270, 180)
        e.Graphics.FillPath(outerBrush, outerPath)
        fillBrush = New SolidBrush(backClr)
        innerPath = New GraphicsPath()
        innerPath.FillMode = FillMode.Winding
        innerPath.AddPie(New Rectangle(CInt(x + pad / 2), CInt(y + pad / 2), CInt(textSize.Height + pad / 2), CInt(textSize.Height + pad)), 90, 180)
        innerPath.AddRectangle(New Rectangle(CInt(x + textSize.Height / 2 + pad / 2), CInt(y + pad / 2), CInt(textSize.Width - textSize.Height + pad / 2), CInt(textSize.Height + pad)))
        innerPath.AddPie(New Rectangle(CInt(x + textSize.Width - textSize.Height - 1 + pad / 2), CInt(y + pad / 2), CInt(textSize.Height + pad), CInt(textSize.Height + pad)), 270, 180)
        shadowBrush = New SolidBrush(GraphicsUtil.AdjustBrightness(backClr, -150))
        ' The shadow is a copy of the inner path moved 1 px right and down, filled before the
        ' inner pill so it shows only along the lower and right edges.
        shadowPath = CType(innerPath.Clone(), GraphicsPath)
        mtx = New Matrix()
        mtx.Translate(1, 1)
        shadowPath.Transform(mtx)
        e.Graphics.FillPath(shadowBrush, shadowPath)
        e.Graphics.FillPath(fillBrush, innerPath)
        Using textBrush As New SolidBrush(foreClr)
            e.Graphics.DrawString(caption, Settings.CaptionFont, textBrush, New PointF(CSng(x + pad), CSng(y + pad)))
        End Using
        If fmt IsNot Nothing Then
            fmt.Dispose()
            fmt = Nothing
        End If
        If fillBrush IsNot Nothing Then
            fillBrush.Dispose()
            fillBrush = Nothing
        End If
        If shadowBrush IsNot Nothing Then
            shadowBrush.Dispose()
            shadowBrush = Nothing
        End If
        If outerBrush IsNot Nothing Then
            outerBrush.Dispose()
            outerBrush = Nothing
        End If
        If innerPath IsNot Nothing Then
            innerPath.Dispose()
            innerPath = Nothing
        End If
        If shadowPath IsNot Nothing Then
            shadowPath.Dispose()
            shadowPath = Nothing
        End If
        If outerPath IsNot Nothing Then
            outerPath.Dispose()
            outerPath = Nothing
        End If
        If mtx IsNot Nothing Then
            mtx.Dispose()
            mtx = Nothing
        End If
    End Sub

#End Region

#Region "コンストラクタ"

    ''' <summary>
    ''' UserPaint, AllPaintingInWmPaint and DoubleBuffer make Paint do all drawing into an
    ''' off-screen buffer, which avoids flicker from the many layered fills.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()

        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint _
                Or ControlStyles.DoubleBuffer, True)

        Me.UseCustomPattern = False

        ' Must exist before the first CurrentItem assignment, because RefreshView calls Clear on
        ' it.
        Me.ViewStateHistory = New Stack(Of GridPartitioner)

    End Sub

#End Region

#Region "アニメーション"

    ''' <summary>
    ''' Fades the caption in by raising FadeAlpha and repainting. The timer stops itself once the
    ''' alpha reaches full opacity.
    ''' </summary>
    Private Sub CaptionTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CaptionTimer.Tick

        Me._FadeAlpha = Me._FadeAlpha + 50
        If Me._FadeAlpha >= 255 Then
            Me.CaptionTimer.Stop()
            Me._FadeAlpha = 255
        End If

        Me.Invalidate()

    End Sub

    ''' <summary>
    ''' Passes the graph's NodeSelected element straight on as ItemChosen.
    ''' </summary>
    Private Sub ActiveTips_NodeSelected(ByVal item As DiagramElement) Handles _activeTips.NodeSelected
        RaiseEvent ItemChosen(item)
    End Sub

#Region "サイズ"

    ''' <summary>
    '''  大きさが変更したときに処理を行う
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub IconLayerForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Recomputes the anchors and NodeGraph's view size, then repaints.
        Me.RefreshLayout()

    End Sub

#End Region
#End Region

#Region "公開関数"

    Public Sub RefreshLayout()
        Me.RefreshLayout(Me.Width, Me.Height)
    End Sub

    ''' <summary>
    ''' The Object parameters are multiplied late-bound by the ratios. Example: width 800 with
    ''' PerspectiveXRatio 0.5 gives ViewWidth 400, which also becomes NodeGraph.AnchorX. The anchors
    ''' are set before SetViewSize, and the form repaints last.
    ''' </summary>
    Public Sub RefreshLayout(ByVal wid As Object, ByVal hei As Object)

        If Settings.PerspectiveXRatio = 0 Then
            Me.ViewWidth = 0
        Else
            Me.ViewWidth = wid * Settings.PerspectiveXRatio
        End If

        If Settings.PerspectiveYRatio = 0 Then
            Me.ViewHeight = 0
        Else
            Me.ViewHeight = hei * Settings.PerspectiveYRatio
        End If

        NodeGraph.AnchorX = Me.ViewWidth
        NodeGraph.AnchorY = Me.ViewHeight

        NodeGraph.SetViewSize(wid, hei)

        Me.Invalidate()

    End Sub

    ''' <summary>
    ''' Uses the current graph; like the overload, it needs Settings and a non-zero Scale.
    ''' </summary>
    Public Function ScreenToItem(ByVal x As Integer, ByVal y As Integer) As Point
        Return Me.ScreenToItem(x, y, Me.CurrentItem)
    End Function

    ''' <summary>
    ''' マウスポインタのポイントをアイコン毎の座標に変換する
    ''' </summary>
    ''' <param name="x">ピクセル座標のX</param>
    ''' <param name="y">ピクセル座標のY</param>
    ''' <returns>Icon毎の座標</returns>
    ''' <remarks></remarks>
    Public Function ScreenToItem(ByVal x As Integer, ByVal y As Integer, ByVal shp As NodeGraph) As Point
        ' With k = Scale × PerspectivePower and cell = (IconSize + IconMargin) × Zoom, the result
        ' is the negated value of ((ViewWidth − PanX − OffsetX) × Zoom / k + ViewWidth − x) × k +
        ' cell/2, divided by cell and rounded by CInt. Example: ViewWidth 400, no pan or offset,
        ' Zoom 1, k 1, cell 50: x = 420 gives −405/50 → −8, and x = 0 gives −16.5 → −16, since
        ' CInt rounds halves to even.
        Dim shpViewImageGap As Double
        Dim shpViewImageSpace As Double = Settings.IconMargin * shp.Zoom
        shpViewImageGap = Settings.IconSize * shp.Zoom

        Dim hasX As Integer = CInt(-(((Me.ViewWidth - Me.PanX - shp.OffsetX) * shp.Zoom / (shp.Scale * Settings.PerspectivePower) + Me.ViewWidth - x) * (shp.Scale * Settings.PerspectivePower) + (shpViewImageGap + shpViewImageSpace) / 2) / (shpViewImageGap + shpViewImageSpace))
        Dim hasY As Integer = CInt(-(((Me.ViewHeight - Me.PanY - shp.OffsetY) * shp.Zoom / (shp.Scale * Settings.PerspectivePower) + Me.ViewHeight - y) * (shp.Scale * Settings.PerspectivePower) + (shpViewImageGap + shpViewImageSpace) / 2) / (shpViewImageGap + shpViewImageSpace))

        Return New Point(hasX, hasY)

    End Function

    ''' <summary>
    ''' Replaces the partitioner with one built over the current graph and limited to rct; the
    ''' history is left as it is.
    ''' </summary>
    Public Sub SetViewport(ByVal rct As Rectangle)
        Me.ActiveViewState = New GridPartitioner(Me.CurrentItem, rct)
    End Sub

#End Region

#Region "内部処理"

    ''' <summary>
    ''' ドラッグ中座標の四角を描画
    ''' </summary>
    ''' <param name="e">描画する図形の画像データ</param>
    ''' <remarks></remarks>
    Private Sub DragDraw(ByVal e As System.Windows.Forms.PaintEventArgs, ByVal startPoint As Point, ByVal endPoint As Point, ByVal clr As Color)
        ' Puts the two corners in order so the drag can go in any direction. Example: start
        ' (50,40) and end (10,90) give X 10, Y 40, width 40 and height 50.
        Dim dragRect As Rectangle

        If startPoint.X < endPoint.X Then
            dragRect.X = startPoint.X
            dragRect.Width = endPoint.X - startPoint.X
        Else
            dragRect.X = endPoint.X
            dragRect.Width = startPoint.X - endPoint.X
        End If

        If startPoint.Y < endPoint.Y Then
            dragRect.Y = startPoint.Y
            dragRect.Height = endPoint.Y - startPoint.Y
        Else
            dragRect.Y = endPoint.Y
            dragRect.Height = startPoint.Y - endPoint.Y
        End If

        ' Inverting the background colour keeps the band visible against it: the fill uses alpha
        ' 80 and the outline is solid.
        Using dragBrush As New SolidBrush(Color.FromArgb(80, GraphicsUtil.Invert(clr))), dragPen As New Pen(GraphicsUtil.Invert(clr), 1)
            e.Graphics.FillRectangle(dragBrush, dragRect)
            e.Graphics.DrawRectangle(dragPen, dragRect)
        End Using

    End Sub

    ''' <summary>
    ''' Outline only, in the inverted BackColor; an empty SelectionRect never reaches here.
    ''' </summary>
    Private Sub DrawDragRectangle(ByVal e As PaintEventArgs)
        Using selectionPen As New Pen(GraphicsUtil.Invert(Me.BackColor))
            e.Graphics.DrawRectangle(selectionPen, Me.SelectionRect)
        End Using
    End Sub

    ''' <summary>
    ''' ヘルプを表示する
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DrawHelpLeftContext(ByVal e As PaintEventArgs)
        Dim rect As Rectangle
        Dim font As System.Drawing.Font = Settings.GuidanceFont
        Dim hasText As String
        Dim shtText As String
        Dim lineSize As SizeF

        ' A 25-character sample sets the panel width; the panel is this width plus 8, so the lines
        ' must fit within it.
        lineSize = e.Graphics.MeasureString("8888888888888888888888888", font)

        rect.Width = lineSize.Width + 8
        Dim hasPoint As Point
        Select Case Settings.GuidanceDirection
            ' Left placements put the panel 10 px from the left edge and the text 8 px inside it.
            ' Right placements mirror this from the right edge, with 16 px of the panel's margin
            ' inside.
            Case AppSettings.GuidancePlacement.LeftTop, AppSettings.GuidancePlacement.LeftCenter, AppSettings.GuidancePlacement.LeftBottom
                rect.X = 10
                hasPoint.X = 18
            Case AppSettings.GuidancePlacement.RightTop, AppSettings.GuidancePlacement.RightCenter, AppSettings.GuidancePlacement.RightBottom
                rect.X = Me.Width - 10 - lineSize.Width - 16
                hasPoint.X = Me.Width - 10 - lineSize.Width - 8
        End Select


        ' Twelve text lines plus 8 px of padding above and below, matching the twelve DrawString
        ' calls below.
        rect.Height = lineSize.Height * 12 + 16

        Select Case Settings.GuidanceDirection
            Case AppSettings.GuidancePlacement.LeftTop, AppSettings.GuidancePlacement.RightTop
                rect.Y = 10
                hasPoint.Y = rect.Y + 8
            Case AppSettings.GuidancePlacement.LeftCenter, AppSettings.GuidancePlacement.RightCenter
                ' Centres the panel vertically; the Double result is rounded when stored in the
                ' Integer Y.
                rect.Y = (Me.Height - rect.Height) / 2
                hasPoint.Y = rect.Y + 8
            Case AppSettings.GuidancePlacement.LeftBottom, AppSettings.GuidancePlacement.RightBottom
                rect.Y = Me.Height - rect.Height - 10
                hasPoint.Y = rect.Y + 8
        End Select

        e.Graphics.FillPath(New SolidBrush(Settings.GuidanceBackColor), GraphicsUtil.CreateRoundedRectPath(rect, 10))
        e.Graphics.DrawPath(New Pen(Settings.GuidanceForeColor, 2), GraphicsUtil.CreateRoundedRectPath(rect, 10))

        hasText = "ﾌｧｲﾙ実行　　 :" & GraphicsUtil.GetMouseButtonName(Settings.LauncherTriggerFileExecute)
        e.Graphics.DrawString(hasText, Settings.GuidanceFont, New SolidBrush(Settings.GuidanceForeColor), hasPoint)

        ' Each line moves down by the measured line height of the sample text, so every line is
        ' the same height.
        hasPoint.Y = hasPoint.Y + lineSize.Height

        hasText = "ﾌｧｲﾙ場所開く :" & GraphicsUtil.GetMouseButtonName(Settings.LauncherTriggerFileExplorer)
        e.Graphics.DrawString(hasText, Settings.GuidanceFont, New SolidBrush(Settings.GuidanceForeColor), hasPoint)

        hasPoint.Y = hasPoint.Y + lineSize.Height

        hasText = "ﾌｫﾙﾀﾞ展開 　 :" & GraphicsUtil.GetMouseButtonName(Settings.LauncherTriggerFolderExtend)
        e.Graphics.DrawString(hasText, Settings.GuidanceFont, New SolidBrush(Settings.GuidanceForeColor), hasPoint)

        hasPoint.Y = hasPoint.Y + lineSize.Height

        hasText = "ﾌｫﾙﾀﾞ場所開く:" & GraphicsUtil.GetMouseButtonName(Settings.LauncherTriggerFolderExplorer)
        e.Graphics.DrawString(hasText, Settings.GuidanceFont, New SolidBrush(Settings.GuidanceForeColor), hasPoint)

        hasPoint.Y = hasPoint.Y + lineSize.Height
        If Me.CloseItemInfo Is Nothing Then
            shtText = ""
        Else
            shtText = Me.CloseItemInfo.DisplayText
        End If

        hasText = "閉じる　　　 :" & shtText
        e.Graphics.DrawString(hasText, Settings.GuidanceFont, New SolidBrush(Settings.GuidanceForeColor), hasPoint)

        hasPoint.Y = hasPoint.Y + lineSize.Height

        ' A line with no label, aligned by spaces under the close binding, adding a second key for
        ' the same action.
        hasText = "       　　 　Escｷｰ"
        e.Graphics.DrawString(hasText, Settings.GuidanceFont, New SolidBrush(Settings.GuidanceForeColor), hasPoint)

        hasPoint.Y = hasPoint.Y + lineSize.Height

        hasText = "戻り　　　　 :" & GraphicsUtil.GetMouseButtonName(Settings.LauncherTriggerBackward)
        e.Graphics.DrawString(hasText, Settings.GuidanceFont, New SolidBrush(Settings.GuidanceForeColor), hasPoint)

        hasPoint.Y = hasPoint.Y + lineSize.Height

        hasText = "         　　 Backspace"
        e.Graphics.DrawString(hasText, Settings.GuidanceFont, New SolidBrush(Settings.GuidanceForeColor), hasPoint)

        hasPoint.Y = hasPoint.Y + lineSize.Height

        hasText = "ﾒﾆｭｰ　　　　 :" & GraphicsUtil.GetMouseButtonName(Settings.LauncherTriggerContextMenu)
        e.Graphics.DrawString(hasText, Settings.GuidanceFont, New SolidBrush(Settings.GuidanceForeColor), hasPoint)

        hasPoint.Y = hasPoint.Y + lineSize.Height

        hasText = "絞込み　　　 :ﾃﾝｷｰ"
        e.Graphics.DrawString(hasText, Settings.GuidanceFont, New SolidBrush(Settings.GuidanceForeColor), hasPoint)

        hasPoint.Y = hasPoint.Y + lineSize.Height

        hasText = "ﾃﾝｷｰ戻り　　 :ﾏｲﾅｽｷｰ"
        e.Graphics.DrawString(hasText, Settings.GuidanceFont, New SolidBrush(Settings.GuidanceForeColor), hasPoint)

        hasPoint.Y = hasPoint.Y + lineSize.Height

        hasText = "初期位置移動 :Homeｷｰ"
        e.Graphics.DrawString(hasText, Settings.GuidanceFont, New SolidBrush(Settings.GuidanceForeColor), hasPoint)

    End Sub

    ''' <summary>
    ''' 簡易ヘルプを表示する
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DrawHelpRightContext(ByVal e As PaintEventArgs)
        Dim rect As Rectangle
        Dim font As System.Drawing.Font = Settings.GuidanceFont
        Dim hasText As String
        Dim shtText As String
        Dim lineSize As SizeF

        ' The short panel is sized from a 17-character sample and is four lines tall, to match its
        ' four lines.
        lineSize = e.Graphics.MeasureString("88888888888888888", font)

        rect.Width = lineSize.Width + 8
        Dim hasPoint As Point
        Select Case Settings.GuidanceDirection
            Case AppSettings.GuidancePlacement.LeftTop, AppSettings.GuidancePlacement.LeftCenter, AppSettings.GuidancePlacement.LeftBottom
                rect.X = 10
                hasPoint.X = 18
            Case AppSettings.GuidancePlacement.RightTop, AppSettings.GuidancePlacement.RightCenter, AppSettings.GuidancePlacement.RightBottom
                rect.X = Me.Width - 10 - lineSize.Width - 16
                hasPoint.X = Me.Width - 10 - lineSize.Width - 8
        End Select


        rect.Height = lineSize.Height * 4 + 16

        Select Case Settings.GuidanceDirection
            Case AppSettings.GuidancePlacement.LeftTop, AppSettings.GuidancePlacement.RightTop
                rect.Y = 10
                hasPoint.Y = rect.Y + 8
            Case AppSettings.GuidancePlacement.LeftCenter, AppSettings.GuidancePlacement.RightCenter
                rect.Y = (Me.Height - rect.Height) / 2
                hasPoint.Y = rect.Y + 8
            Case AppSettings.GuidancePlacement.LeftBottom, AppSettings.GuidancePlacement.RightBottom
                rect.Y = Me.Height - rect.Height - 10
                hasPoint.Y = rect.Y + 8
        End Select

        e.Graphics.FillPath(New SolidBrush(Settings.GuidanceBackColor), GraphicsUtil.CreateRoundedRectPath(rect, 10))
        e.Graphics.DrawPath(New Pen(Settings.GuidanceForeColor, 2), GraphicsUtil.CreateRoundedRectPath(rect, 10))

        hasText = "実行　:" & GraphicsUtil.GetMouseButtonName(Settings.LauncherTriggerFileExecute)
        e.Graphics.DrawString(hasText, Settings.GuidanceFont, New SolidBrush(Settings.GuidanceForeColor), hasPoint)

        hasPoint.Y = hasPoint.Y + lineSize.Height
        If Me.CloseItemInfo Is Nothing Then
            shtText = ""
        Else
            shtText = Me.CloseItemInfo.DisplayText
        End If

        hasText = "閉じる:" & shtText
        e.Graphics.DrawString(hasText, Settings.GuidanceFont, New SolidBrush(Settings.GuidanceForeColor), hasPoint)

        hasPoint.Y = hasPoint.Y + lineSize.Height

        hasText = "戻り　:" & GraphicsUtil.GetMouseButtonName(Settings.LauncherTriggerBackward)
        e.Graphics.DrawString(hasText, Settings.GuidanceFont, New SolidBrush(Settings.GuidanceForeColor), hasPoint)

        hasPoint.Y = hasPoint.Y + lineSize.Height

        ' A line with no label under the back binding, adding the context-menu trigger as another
        ' way back.
        hasText = "　　　 " & GraphicsUtil.GetMouseButtonName(Settings.LauncherTriggerContextMenu)
        e.Graphics.DrawString(hasText, Settings.GuidanceFont, New SolidBrush(Settings.GuidanceForeColor), hasPoint)

        hasPoint.Y = hasPoint.Y + lineSize.Height

    End Sub

    ''' <summary>
    ''' Raises TipsUpdated when the graph reports Settled.
    ''' </summary>
    Private Sub ActiveTips_Settled() Handles _activeTips.Settled
        RaiseEvent TipsUpdated()
    End Sub

#End Region

    ''' <summary>
    ''' Delegate types for the form's events. Mouse, wheel and close events carry the sender and
    ''' arguments as received, ItemChosen carries the selected element, and TipsUpdated carries
    ''' nothing.
    ''' </summary>
    Public Delegate Sub MouseWheelCallback(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Delegate Sub ClosingCallback(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs)
    Public Delegate Sub MouseMoveCallback(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Delegate Sub MouseClickCallback(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Public Delegate Sub RefreshedCallback(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Delegate Sub ItemChosenCallback(ByVal t As DiagramElement)
    Public Delegate Sub TipsUpdatedCallback()

End Class
