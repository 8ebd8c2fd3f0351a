' Holds one layer of a diagram as a dictionary from a "column,row" cell key to the element in that
' cell, and lays out and paints that layer together with the graphs its elements link to. Elements
' go in and out through PlaceNode, AddNode and RemoveNodeAt, which keep each element's StartPort
' pointing back at the graph that holds it and swap PolygonNode placeholders in and out of cells
' whose element belongs to a GradientShape. Layout must run before Draw. Layout sets each graph's
' depth and scale and each element's bounds, and it records every graph it reaches in a shared
' visited list while it recurses into linked graphs. Draw then reads those bounds and that list.
' Settings, the anchor point, the view size and the centre square used for hit testing are shared
' by all graphs.
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Math

Public Class NodeGraph
    Inherits Dictionary(Of String, DiagramElement)
    Implements IDisposable

    ''' <summary>
    ''' Layout reads a linked graph's mode to decide whether to recurse into it, and reads this
    ''' graph's own mode to choose how far away its children are placed.
    ''' </summary>
    Public Enum NodeMode
        Normal
        下位
        コンテキストメニュー
    End Enum

    Public Delegate Sub NodeEventHandler(ByVal node As DiagramElement)
    Public Delegate Sub SettledHandler()

    ''' <summary>
    ''' Shared by every graph and read without a null check by Layout, the cell-size helpers and
    ''' Draw, so it must be assigned before any of them runs.
    ''' </summary>
    Public Shared Property Settings() As AppSettings
        Get
            Return _settings
        End Get
        Set(ByVal value As AppSettings)
            _settings = value
        End Set
    End Property

    Public Event NodeSelected As NodeEventHandler
    Public Event Settled As SettledHandler

    Public Property Mode() As NodeMode
        Get
            Return _mode
        End Get
        Set(ByVal value As NodeMode)
            _mode = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _title
        End Get
        Set(ByVal value As String)
            _title = value
        End Set
    End Property

    Public Property LayerKey() As String
        Get
            Return _layerKey
        End Get
        Set(ByVal value As String)
            _layerKey = value
        End Set
    End Property

    ''' <summary>
    ''' Overwritten by Layout with the recursion level at which this graph was last laid out; it is
    ''' 0 for the graph that Layout was first called on.
    ''' </summary>
    Public Property Depth() As Integer
        Get
            Return _depth
        End Get
        Set(ByVal value As Integer)
            _depth = value
        End Set
    End Property

    Public Property Root() As DiagramElement
        Get
            Return _root
        End Get
        Set(ByVal value As DiagramElement)
            _root = value
        End Set
    End Property

    Public Property CellSize() As Size
        Get
            Return _cellSize
        End Get
        Set(ByVal value As Size)
            _cellSize = value
        End Set
    End Property

    Public Property Zoom() As Single
        Get
            Return _zoom
        End Get
        Set(ByVal value As Single)
            _zoom = value
        End Set
    End Property

    Public Property Hover() As DiagramElement
        Get
            Return _hover
        End Get
        Set(ByVal value As DiagramElement)
            _hover = value
        End Set
    End Property

    Public Property Focus() As DiagramElement
        Get
            Return _focus
        End Get
        Set(ByVal value As DiagramElement)
            _focus = value
        End Set
    End Property

    Public Property OffsetX() As Double
        Get
            Return _offsetX
        End Get
        Set(ByVal value As Double)
            _offsetX = value
        End Set
    End Property

    Public Property OffsetY() As Double
        Get
            Return _offsetY
        End Get
        Set(ByVal value As Double)
            _offsetY = value
        End Set
    End Property

    ''' <summary>
    ''' Set by Layout to the distance it was given. A value of zero means the graph's bounds were
    ''' cleared, and Draw paints none of its elements.
    ''' </summary>
    Public Property Scale() As Double
        Get
            Return _scale
        End Get
        Set(ByVal value As Double)
            _scale = value
        End Set
    End Property

    ''' <summary>
    ''' The anchor is shared by all graphs and passed into every element's layout and position, so
    ''' changing it moves every layer.
    ''' </summary>
    Public Shared Property AnchorX() As Double
        Get
            Return _anchorX
        End Get
        Set(ByVal value As Double)
            _anchorX = value
        End Set
    End Property

    Public Shared Property AnchorY() As Double
        Get
            Return _anchorY
        End Get
        Set(ByVal value As Double)
            _anchorY = value
        End Set
    End Property

    Public Property Pinned() As DiagramElement
        Get
            Return _pinned
        End Get
        Set(ByVal value As DiagramElement)
            _pinned = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the element under the first key the dictionary enumerates; PromoteNode re-adds a
    ''' chosen element before the rest so that it comes first. On an empty graph the lookup uses a
    ''' key that KeyFor never produces, and Item throws.
    ''' </summary>
    Public ReadOnly Property FirstNode() As DiagramElement
        Get
            Dim toReturn As String = ""
            For Each key As String In Keys
                toReturn = key
                Exit For
            Next

            Return Item(toReturn)
        End Get
    End Property

    Private Shared _settings As AppSettings
    Private Shared _viewWidth, _viewHeight As Integer
    ''' <summary>
    ''' A 10 by 10 square at the view centre, rebuilt by SetViewSize; Layout selects elements whose
    ''' hit rectangle intersects it.
    ''' </summary>
    Private Shared _centerRect As Rectangle

    Private _mode As NodeMode
    Private _title, _layerKey As String
    Private _depth As Integer
    Private _root As DiagramElement
    Private _cellSize As Size
    ''' <summary>
    ''' Defaults to 1 so that cell sizes equal the configured icon size and margin until a zoom is
    ''' set.
    ''' </summary>
    Private _zoom As Single = 1
    Private _focus, _hover As DiagramElement
    Private _offsetX, _offsetY, _scale As Double
    Private Shared _anchorX, _anchorY As Double
    Private _pinned As DiagramElement

    ''' <summary>
    ''' Drops the root, focus and hover references, disposes every element and empties the
    ''' dictionary.
    ''' </summary>
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Root = Nothing
        _focus = Nothing
        Hover = Nothing

        Dim _listItem As DiagramElement
        For Each _listItem In Values
            _listItem.Dispose()
            _listItem = Nothing
        Next

        Clear()
    End Sub

    ''' <summary>
    ''' The cell coordinates are stored on the element first because AddNode derives the dictionary
    ''' key from them.
    ''' </summary>
    Overloads Function PlaceNode(ByVal element As DiagramElement, ByVal column As Integer, ByVal row As Integer) As DiagramElement
        element.Column = column
        element.Row = row

        Return AddNode(element)
    End Function

    ''' <summary>
    ''' A PolygonNode in the target cell is a placeholder: the new element takes over its Parent and
    ''' replaces it. Any other occupant stays, and Dictionary.Add then throws ArgumentException for
    ''' the duplicate key.
    ''' </summary>
    Overloads Function AddNode(ByVal element As DiagramElement) As DiagramElement
        If HasNodeAt(element.Column, element.Row) AndAlso TypeOf NodeAt(element.Column, element.Row) Is PolygonNode Then

            element.Parent = NodeAt(element.Column, element.Row).Parent
            RemoveNodeAt(element.Column, element.Row)
        End If

        Add(CStr(KeyFor(element.Column, element.Row)), element)
        ' Back-reference through which Draw finds which graph an element's parent lives in.
        element.StartPort = Me

        Return element
    End Function

    ''' <summary>
    ''' Throws KeyNotFoundException when the cell is empty, so AddNode and Layout check HasNodeAt
    ''' first.
    ''' </summary>
    Function NodeAt(ByVal column As Integer, ByVal row As Integer) As DiagramElement
        Return Item(CStr(KeyFor(column, row)))
    End Function

    ''' <summary>
    ''' Returns the Boolean result of ContainsKey, boxed as Object.
    ''' </summary>
    Function HasNodeAt(ByVal column As Integer, ByVal row As Integer) As Object
        Return ContainsKey(CStr(KeyFor(column, row)))
    End Function

    ''' <summary>
    ''' A placeholder, or an element that is not a child of a GradientShape, is removed outright.
    ''' The result is then always True, because NodeAt has already thrown if the cell was empty.
    ''' </summary>
    Function RemoveNodeAt(ByVal column As Integer, ByVal row As Integer) As Boolean
        Dim existing As DiagramElement = NodeAt(column, row)
        If TypeOf existing Is PolygonNode OrElse existing.Parent Is Nothing OrElse Not TypeOf existing.Parent Is GradientShape Then

            existing.StartPort = Nothing
            Return Remove(CStr(KeyFor(column, row)))
        End If


        ' A child of a GradientShape leaves a PolygonNode behind that has the same parent and
        ' size, the gradient's outline colour as its fill, and the gradient's figure. The cell
        ' stays occupied, and a later AddNode in that cell inherits the parent.
        Dim gradient As GradientShape = CType(existing.Parent, GradientShape)
        Dim placeholder As PolygonNode

        ' The old key goes first; otherwise PlaceNode would find a non-placeholder in the cell and
        ' Add would throw on the duplicate key.
        Remove(CStr(KeyFor(column, row)))

        placeholder = New PolygonNode
        placeholder.Parent = existing.Parent
        placeholder.Size = existing.Size
        placeholder.FillColor = gradient.OutlineColor
        placeholder.Figure = gradient.Figure

        PlaceNode(placeholder, column, row)

        Return True
    End Function

    Overloads Function GetBounds() As Rectangle
        Return GetBounds(False)
    End Function

    ''' <summary>
    ''' Returns the grid rectangle spanning the used columns and rows, with width and height
    ''' counting cells inclusively: elements at (2,3) and (5,4) give Rectangle(2,3,4,2). If no
    ''' element counts, the sentinels survive and the width is -99999 - 99999 + 1, that is -199997.
    ''' </summary>
    Overloads Function GetBounds(ByVal linkedOnly As Boolean) As Rectangle
        Dim maxColumn, maxRow, rectLeft, rectTop As Integer
        Dim minColumn As Integer = 99999
        Dim minRow As Integer = 99999
        maxColumn = -99999
        maxRow = -99999

        Dim element As DiagramElement
        For Each element In Values
            ' AndAlso binds tighter than OrElse, so with linkedOnly an IconItem counts whether or
            ' not it has an EndPort, while a GradientShape needs one.
            If Not linkedOnly OrElse linkedOnly AndAlso (TypeOf element Is IconItem OrElse TypeOf element Is GradientShape AndAlso CType(element, GradientShape).EndPort IsNot Nothing) Then
                If element.Column < minColumn Then
                    minColumn = element.Column
                End If

                If element.Row < minRow Then
                    minRow = element.Row
                End If

                If element.Column > maxColumn Then
                    maxColumn = element.Column
                End If

                If element.Row > maxRow Then
                    maxRow = element.Row
                End If
            End If
        Next

        rectLeft = minColumn
        rectTop = minRow

        Return New Rectangle(rectLeft, rectTop, maxColumn - rectLeft + 1, maxRow - rectTop + 1)
    End Function

    ''' <summary>
    ''' Starts a layout pass at level 0 with no origin element.
    ''' </summary>
    Overloads Sub Layout(ByVal eyeX As Double, ByVal eyeY As Double, ByVal distance As Double, ByRef visited As List(Of NodeGraph), ByVal followFocus As Boolean)
        Layout(eyeX, eyeY, distance, visited, followFocus, 0, Nothing)
    End Sub

    ''' <summary>
    ''' The visited list is shared through the whole recursion. It stops a graph from being laid out
    ''' twice in one pass, and Draw later searches its order from the current level.
    ''' </summary>
    Overloads Sub Layout(ByVal eyeX As Double, ByVal eyeY As Double, ByVal distance As Double, ByRef visited As List(Of NodeGraph), ByVal followFocus As Boolean, ByVal level As Integer, ByVal origin As DiagramElement)
        Dim hitRect As Rectangle
        Dim anyHit As Boolean = False
        ' Recursion stops once level reaches Settings.RenderingDepth; with a depth of 3, levels 0
        ' to 2 are laid out.
        If level >= Settings.RenderingDepth Then
            Return
        End If

        _depth = level
        visited.Add(Me)
        _scale = distance
        ' With a zero distance the graph clears its bounds instead of laying out, and Draw then
        ' treats every element as not visible.
        If _scale = 0.0 Then
            ClearBounds()
        Else
            Dim cellWidth As Double = GetCellWidth()
            Dim cellHeight As Double
            cellHeight = GetCellHeight()

            ' This screen origin for the graph is passed to every element's UpdateLayout below.
            Dim screenX As Double = GraphicsUtil.ComputeNextValue(eyeX, AnchorX, _offsetX, _zoom, _scale, Settings.PerspectivePower)
            Dim screenY As Double = GraphicsUtil.ComputeNextValue(eyeY, AnchorY, _offsetY, _zoom, _scale, Settings.PerspectivePower)

            Dim overlay As TextOverlay
            Dim gradient As GradientShape
            Dim icon As IconItem

            For Each node As DiagramElement In Values()
                node.UpdateLayout(screenX, screenY, cellHeight, cellWidth, _scale, eyeX, eyeY, AnchorX, AnchorY, _offsetX, _offsetY, _zoom)
                Dim anchorOffset As Double
                Dim boundsLeft As Rectangle = node.Bounds
                ' The hit rectangle is the node's bounds grown by half a cell width on every side,
                ' and the vertical margin also uses the width. Bounds (100,100,20,30) with
                ' cellWidth 8 give (96,96,28,38).
                Dim hitX As Integer = CInt(boundsLeft.X - (cellWidth / 2.0))
                Dim boundsTop As Rectangle = node.Bounds
                Dim hitY As Integer = CInt(boundsTop.Y - (cellWidth / 2.0))
                Dim boundsWidth As Rectangle = node.Bounds
                Dim hitWidth As Integer = CInt(boundsWidth.Width + cellWidth)
                Dim boundsHeight As Rectangle = node.Bounds
                hitRect = New Rectangle(hitX, hitY, hitWidth, CInt(boundsHeight.Height + cellWidth))

                ' Only the top graph selects, and placeholders are never selected. Each node that
                ' is hit raises NodeSelected, so several can fire in one pass.
                If level = 0 AndAlso Not TypeOf node Is PolygonNode AndAlso _centerRect.IntersectsWith(hitRect) Then
                    anyHit = True
                    RaiseEvent NodeSelected(node)
                End If

                If TypeOf node Is IconItem OrElse TypeOf node Is GradientShape Then
                    If node.EndPort IsNot Nothing Then
                        ' The linked graph is entered at the cell named by this node's OffsetX and
                        ' OffsetY. If that cell is empty the link is dropped; otherwise the
                        ' element there becomes this node's child so that Draw can connect the
                        ' two.
                        If Not node.EndPort.HasNodeAt(node.OffsetX, node.OffsetY) Then
                            node.EndPort = Nothing
                        Else
                            node.EndPort.NodeAt(node.OffsetX, node.OffsetY).Parent = node


                            ' Normal and コンテキストメニュー layers are always followed. A 下位 layer is
                            ' followed only when followFocus is set and this node is the focus.
                            If (followFocus AndAlso node.EndPort.Mode = NodeGraph.NodeMode.下位 AndAlso node Is Focus) OrElse node.EndPort.Mode = NodeGraph.NodeMode.Normal OrElse node.EndPort.Mode = NodeGraph.NodeMode.コンテキストメニュー Then
                                If Not visited.Contains(node.EndPort) Then
                                    ' A コンテキストメニュー graph spaces its children a third of a layer
                                    ' deeper, others a full layer. With distance 2 and LayerSpanZ
                                    ' 9 that is 5 versus 11.
                                    If Mode = NodeGraph.NodeMode.コンテキストメニュー Then
                                        anchorOffset = distance + Settings.LayerSpanZ / 3.0
                                    Else
                                        anchorOffset = distance + Settings.LayerSpanZ
                                    End If
                                    ' The child is laid out one level deeper. Because visited was
                                    ' checked just above, a graph reachable along two links is
                                    ' laid out only through the first link met.
                                    node.EndPort.Layout(eyeX, eyeY, anchorOffset, visited, followFocus, _depth + 1, node)
                                End If
                            End If
                        End If
                    End If
                ElseIf TypeOf NodeAt(node.Column, node.Row) Is TextOverlay Then
                    overlay = CType(NodeAt(node.Column, node.Row), TextOverlay)
                End If
            Next

            ' anyHit can only become true at level 0, so every nested graph raises Settled. The
            ' top graph raises it when nothing lies under the view centre.
            If Not anyHit Then
                RaiseEvent Settled()
            End If

            ' The pinned element is laid out after the loop with the same parameters as the cells.
            If Pinned IsNot Nothing Then
                Pinned.UpdateLayout(screenX, screenY, cellHeight, cellWidth, _scale, eyeX, eyeY, AnchorX, AnchorY, _offsetX, _offsetY, _zoom)
            End If

            icon = Nothing
            overlay = Nothing
            gradient = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Draw skips elements whose Bounds equal Nothing, so clearing them hides the whole layer.
    ''' </summary>
    Private Sub ClearBounds()
        For Each element As DiagramElement In Values
            element.Bounds = Nothing
        Next
    End Sub

    Overloads Function GetCellWidth() As Double
        Return GetCellWidth(_scale)
    End Function
    ''' <summary>
    ''' Settings.IconMargin times Zoom: a margin of 8 at zoom 1.5 gives 12. Layout passes this as
    ''' the cell width.
    ''' </summary>
    Overloads Function GetCellWidth(ByVal distance As Double) As Double
        Return Settings.IconMargin * Zoom
    End Function

    Overloads Function GetCellHeight() As Double
        Return GetCellHeight(_scale)
    End Function
    ''' <summary>
    ''' Settings.IconSize times Zoom; Layout passes this as the cell height.
    ''' </summary>
    Overloads Function GetCellHeight(ByVal distance As Double) As Double
        Return Settings.IconSize * Zoom
    End Function

    ''' <summary>
    ''' Computes the element's anchor point from this graph's scale and offsets, the shared anchor
    ''' and the stored view size, which SetViewSize must already have set.
    ''' </summary>
    Function GetNodePosition(ByVal thing As DiagramElement) As System.Drawing.Point
        Dim cellHeight As Double
        Dim cellWidth As Double = GetCellWidth(1.0)
        cellHeight = GetCellHeight(1.0)
        Return thing.GetAnchorPoint(cellHeight, cellWidth, _scale, _anchorX, _anchorY, _offsetX, _offsetY, _zoom, _viewWidth, _viewHeight)
    End Function

    ''' <summary>
    ''' Paints in two passes: first every visible element, with hover and focus highlighting, then
    ''' the connectors from children to their parents, so the connectors lie over the elements.
    ''' </summary>
    Sub Draw(ByVal e As PaintEventArgs, ByVal visited As List(Of NodeGraph), ByVal level As Integer)
        If Pinned IsNot Nothing Then Pinned.PaintEdgeGradient(e)

        Dim highlightScale As Double
        ' highlightScale is used only inside the Scale > 0.0 branch below, so the division never
        ' feeds a zero-scale graph's painting.
        highlightScale = GetCellWidth() / Scale

        'check collision/intersection rects, causes massive slow with highly dense object positions
        Dim childCenter As Point
        Dim parentCenter As Point
        'physical linkage

        For Each node As DiagramElement In Values
            ' Visible means laid out at a nonzero scale, with bounds set, overlapping the view.
            ' Overlaps uses strict comparisons, so bounds that only touch an edge of the view are
            ' skipped.
            If Scale > 0.0 AndAlso node.Bounds <> Nothing AndAlso Overlaps(New Rectangle(0, 0, _viewWidth, _viewHeight), node.Bounds) Then
                node.LayerScale = Scale
                If node Is Hover Then
                    node.Paint(e, True)
                Else
                    node.Paint(e)
                End If

                'Logical connection, draw based on section review style
                If level = 0 Then
                    ' Selection outlines are drawn only in the top graph, around the focus and
                    ' around the focus's Label.
                    If node Is Focus Then
                        node.PaintSelection(e, node.Bounds, highlightScale)
                    ElseIf Focus IsNot Nothing AndAlso node Is Focus.Label Then
                        node.PaintSelection(e, node.Bounds, highlightScale)
                    End If
                End If
            End If
        Next

        Dim arrow(3) As Point 'arrow
        Dim found As Boolean
        Dim i As Integer
        Dim gradient As GradientShape

        For Each node As DiagramElement In Values
            'logical connection
            If node.Parent IsNot Nothing AndAlso node.Parent.Bounds <> Nothing AndAlso level > 0 Then
                found = False
                For i = level To visited.Count - 1
                    If visited(i) Is node.Parent.StartPort Then found = True
                Next

                If found Then
                    ' A GradientShape parent is joined by three filled quadrilaterals running from
                    ' the child's bounds to the gradient's inner bounds. One starts at the
                    ' horizontal centre, the others at the lower-left and lower-right thirds, and
                    ' all pass through the vertical centre. For child bounds (0,0,30,30) the first
                    ' starts at (15,10) and (15,15), the others at (20,20) and (10,20).
                    If TypeOf node.Parent Is GradientShape Then
                        gradient = CType(node.Parent, GradientShape)

                        ' An alpha of 240 lets what lies under the connector show through
                        ' slightly; the brush is disposed after the third polygon.
                        Dim brush As New SolidBrush(Color.FromArgb(240, gradient.OutlineColor))

                        arrow(0).X = CInt((node.Bounds.X + node.Bounds.Right) / 2.0)
                        arrow(0).Y = CInt(node.Bounds.Y + node.Bounds.Height / 3.0)

                        arrow(1).X = CInt((node.Bounds.X + node.Bounds.Right) / 2.0)
                        arrow(1).Y = CInt(node.Bounds.Bottom - node.Bounds.Height / 2.0)

                        arrow(2).X = CInt((gradient._innerBounds.X + gradient._innerBounds.Right) / 2.0)
                        arrow(2).Y = CInt(gradient._innerBounds.Bottom - gradient._innerBounds.Height / 2.0)

                        arrow(3).X = CInt((gradient._innerBounds.X + gradient._innerBounds.Right) / 2.0)
                        arrow(3).Y = CInt(gradient._innerBounds.Y + gradient._innerBounds.Height / 3.0)

                        e.Graphics.FillPolygon(brush, arrow)

                        arrow(0).X = CInt(node.Bounds.Right - node.Bounds.Width / 3.0)
                        arrow(0).Y = CInt(node.Bounds.Bottom - node.Bounds.Height / 3.0)

                        'lowerback
                        arrow(1).X = CInt((node.Bounds.X + node.Bounds.Right) / 2.0)
                        arrow(1).Y = CInt(node.Bounds.Bottom - node.Bounds.Height / 2.0)

                        arrow(2).X = CInt((gradient._innerBounds.X + gradient._innerBounds.Right) / 2.0)
                        arrow(2).Y = CInt(gradient._innerBounds.Bottom - gradient._innerBounds.Height / 2.0)

                        arrow(3).X = CInt(gradient._innerBounds.Right - gradient._innerBounds.Width / 3.0)
                        arrow(3).Y = CInt(gradient._innerBounds.Bottom - gradient._innerBounds.Height / 3.0)

                        'back
                        e.Graphics.FillPolygon(brush, arrow)

                        arrow(0).X = CInt(node.Bounds.X + node.Bounds.Width / 3.0)
                        arrow(0).Y = CInt(node.Bounds.Bottom - node.Bounds.Height / 3.0)

                        'lowerback
                        arrow(1).X = CInt((node.Bounds.X + node.Bounds.Right) / 2.0)
                        arrow(1).Y = CInt(node.Bounds.Bottom - node.Bounds.Height / 2.0)

                        arrow(2).X = CInt((gradient._innerBounds.X + gradient._innerBounds.Right) / 2.0)
                        arrow(2).Y = CInt(gradient._innerBounds.Bottom - gradient._innerBounds.Height / 2.0)

                        arrow(3).X = CInt(gradient._innerBounds.X + gradient._innerBounds.Width / 3.0)
                        arrow(3).Y = CInt(gradient._innerBounds.Bottom - gradient._innerBounds.Height / 3.0)

                        'back
                        e.Graphics.FillPolygon(brush, arrow)
                        brush.Dispose()
                        brush = Nothing
                        gradient = Nothing
                    Else
                        ' Any other parent is joined by a straight line between the centres of the
                        ' two bounds.
                        childCenter = New Point(CInt(node.Bounds.X + node.Bounds.Width / 2.0), CInt(node.Bounds.Y + node.Bounds.Height / 2.0))
                        parentCenter = New Point(CInt(node.Parent.Bounds.X + node.Parent.Bounds.Width / 2.0), CInt(node.Parent.Bounds.Y + node.Parent.Bounds.Height / 2.0))
                        Using linePen As New Pen(Settings.GateChipDefaultColor)
                            e.Graphics.DrawLine(linePen, parentCenter, childCenter)
                        End Using
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the centre square from the stored view size.
    ''' </summary>
    Private Sub RefreshViewSize()
        SetViewSize(_viewWidth, _viewHeight)
    End Sub

    ''' <summary>
    ''' Shared across all graphs: stores the view size and rebuilds the 10 by 10 centre square, so
    ''' an 800 by 600 view gives (395,295,10,10).
    ''' </summary>
    Public Shared Sub SetViewSize(ByVal width As Integer, ByVal height As Integer)
        _viewWidth = width
        _viewHeight = height

        Dim halfSize As Integer = 5
        _centerRect.X = CInt((_viewWidth / 2) - halfSize)
        _centerRect.Y = CInt((_viewHeight / 2) - halfSize)
        _centerRect.Width = halfSize * 2
        _centerRect.Height = halfSize * 2
    End Sub

    ''' <summary>
    ''' Produces keys such as "3,-2"; the comma keeps cells (1,23) and (12,3) apart.
    ''' </summary>
    Private Function KeyFor(ByVal column As Integer, ByVal row As Integer) As Object
        Return column.ToString & "," & row.ToString
    End Function

    Private Function Overlaps(ByVal first As Rectangle, ByVal second As Rectangle) As Boolean

        If first.Left < second.Right AndAlso first.Right > second.Left AndAlso first.Top < second.Bottom AndAlso first.Bottom > second.Top Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Rebuilds the dictionary with element first and the others after it in their current
    ''' enumeration order, which is how FirstNode comes to return element. Each item goes back
    ''' through AddNode, so its key comes from its current Column and Row and its StartPort is reset
    ''' to this graph.
    ''' </summary>
    Public Sub PromoteNode(ByVal element As DiagramElement)
        Dim ordered As New List(Of DiagramElement)
        Dim key As String
        ordered.Add(element)
        For Each key In Keys
            If Me.Item(key) IsNot element Then ordered.Add(Me.Item(key))
        Next

        Clear()
        Dim item As DiagramElement
        For Each item In ordered 'can't add back in while iterating
            AddNode(item)
        Next
    End Sub
End Class
