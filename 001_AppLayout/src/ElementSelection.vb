''' <summary>
''' アイテムの現在の選択状態を取り扱う
''' </summary>
''' <remarks>
''' 直線を描画するとき，アイテム同士を結合できるかどうかを判定するときも影響を与える
''' </remarks>
Public Class ElementSelection
    ''' <summary>
    ''' 選択中のアイテム郡．新たにアイテム郡を選択する場合，先に全てのアイテムの選択フラグを解除する．
    ''' </summary>
    Inherits List(Of DiagramElement)
    ''' <summary>
    ''' The graph the selected elements were taken from. SelectInRectangle sets it and Clone copies
    ''' it, while DetachFromOwner and MoveElements read it, so it must be set before either of those
    ''' runs.
    ''' </summary>
    Friend _owner As NodeGraph
    ''' <summary>
    ''' Selection is marked on the elements themselves through IsVisible: selected elements hold
    ''' True, and ClearSelection sets them back to False.
    ''' </summary>
    Public Sub SelectInRectangle(ByVal graph As NodeGraph, ByVal startPoint As Point, ByVal endPoint As Point)

        ClearSelection()
        _owner = graph

        '左上の座標と右下の座標に変換
        Dim maxY, maxX, minX, minY As Integer

        ' Corners are normalised so the loops run from the smaller to the larger value, both ends
        ' inclusive, e.g. dragging from (5, 4) to (3, 2) checks columns 3-5 and rows 2-4, nine
        ' cells.
        If startPoint.X < endPoint.X Then
            minX = startPoint.X
            maxX = endPoint.X
        Else
            minX = endPoint.X
            maxX = startPoint.X
        End If


        If startPoint.Y < endPoint.Y Then
            minY = startPoint.Y
            maxY = endPoint.Y
        Else
            minY = endPoint.Y
            maxY = startPoint.Y
        End If

        For x As Integer = minX To maxX
            For y As Integer = minY To maxY

                If graph.HasNodeAt(x, y) Then
                    graph.NodeAt(x, y).IsVisible = True
                    Add(graph.NodeAt(x, y))

                End If

            Next
        Next

    End Sub
    ''' <summary>
    ''' 全てのアイテムの選択状態を解除する
    ''' </summary>
    Public Sub ClearSelection()

        ' Flags are reset before Clear because, once the list is emptied, the previously selected
        ' elements can no longer be reached from here.
        For index As Integer = 0 To Count - 1
            CType(Item(index), DiagramElement).IsVisible = False
        Next

        Clear()
    End Sub
    ''' <param name="element">追加するレイヤー</param>
    Public Sub AddSelected(ByVal element As DiagramElement)

        ' No duplicate check is made, so adding an element twice lists it twice.
        Me.Add(element)
        element.IsVisible = True

    End Sub
    ''' <summary>
    ''' アイテムコレクションのコピーを作る
    ''' </summary>
    ''' <remarks>移動後取る消しに使う</remarks>
    Public Function Clone() As ElementSelection

        ' The copy holds the same element objects, not clones, and re-marks each one as selected
        ' through AddSelected.
        Dim copy As New ElementSelection
        copy._owner = Me._owner
        For index As Integer = 0 To Me.Count - 1
            copy.AddSelected(Me.Item(index))
        Next

        Return copy

    End Function

    ''' <summary>
    ''' 指定されたオブジェクトと干渉する場合にTrue
    ''' </summary>
    ''' <param name="graph">選択中のアイテムとこのアイテムの移動後アイテムを比較</param>
    ''' <param name="columnDelta">内部列挙数の単位数．実寸ではない</param>
    ''' <param name="rowDelta">内部列挙数の単位数．実寸ではない</param>
    Public Function HasUnselectedAt(ByVal graph As NodeGraph, ByVal columnDelta As Integer, ByVal rowDelta As Integer) As Boolean


        Dim other As DiagramElement = Nothing

        Try
            ' A move is blocked only by an element at a destination cell that is neither selected
            ' nor a PolygonNode, so selected elements may shift onto cells that other selected
            ' elements are leaving. For example, with (2, 2) and (3, 2) selected and columnDelta
            ' 1, (3, 2) is held by a selected element and passes, and only (4, 2) can block.
            For index As Integer = 0 To Me.Count - 1
                If graph.HasNodeAt(Me.Item(index).Column + columnDelta, Me.Item(index).Row + rowDelta) Then
                    other = graph.NodeAt(Me.Item(index).Column + columnDelta, Me.Item(index).Row + rowDelta)
                    'レイヤー選択中のレイヤーと衝突するレイヤーが選択中でない場合、
                    '移動を許可しない
                    'マウスが上から下に流れるときには選択中のレイヤーが
                    '列挙順で先に来るので、ここでチェックする
                    If other.IsVisible = False AndAlso Not TypeOf (other) Is PolygonNode Then
                        Return True
                    End If

                End If

            Next
            Return False
        Finally
            other = Nothing
        End Try

    End Function

    ''' <summary>
    ''' ゲートチップデータの追加，削除を行う
    ''' </summary>
    Public Sub MoveSelection(ByVal graph As NodeGraph, ByVal columnDelta As Integer, ByVal rowDelta As Integer)

        Dim element As DiagramElement = Nothing
        Try
            '平行移動　選択中の全てのアイテムを指定された座標に配置　多重選択は考慮しない
            DetachFromOwner()
            ' Elements are detached from the owner's cells first, so placing them in the same
            ' graph does not meet their old positions. Cut then moves the original objects rather
            ' than copies.
            MoveElements(graph, columnDelta, rowDelta, ConfigMainForm.ClipboardAction.Cut)

        Finally
            element = Nothing
        End Try

    End Sub
    ''' <summary>
    ''' アイテムを削除する
    ''' </summary>
    Public Sub DetachFromOwner()
        Dim element As DiagramElement = Nothing
        ' Runs backwards over the list and removes whatever node occupies each selected element's
        ' cell. A PolygonNode keeps its Parent, while other types lose it.
        For index As Integer = Count - 1 To 0 Step -1
            element = Item(index)
            If _owner.HasNodeAt(element.Column, element.Row) Then
                _owner.RemoveNodeAt(element.Column, element.Row)
                '複数行ラベルは対応レイヤーとの関連が二本線描画され，ここで削除してはいけない
                If TypeOf (element) Is PolygonNode Then Continue For
                element.Parent = Nothing
            End If

        Next

    End Sub
    ''' <summary>
    ''' 選択中のレイヤーをコピーする　複数行の上下関係を保持しながらコピーするのが面倒
    ''' </summary>
    ''' <param name="columnDelta">左端からの数</param>
    ''' <param name="rowDelta">上端からの数</param>
    Public Sub MoveElements(ByVal target As NodeGraph, ByVal columnDelta As Integer, ByVal rowDelta As Integer, ByVal action As ConfigMainForm.ClipboardAction)

        ' Cut places the same objects. Any other action places clones and records them in copies
        ' for label remapping. New position is old position plus delta.
        Dim shape As GradientShape
        Dim placed As DiagramElement = Nothing
        Dim copies As Dictionary(Of DiagramElement, DiagramElement)

        copies = New Dictionary(Of DiagramElement, DiagramElement)

        For index As Integer = 0 To Me.Count - 1

            ' A PolygonNode moving into a different graph is not placed; instead its Parent's
            ' EndPort link is cleared.
            If TypeOf (Me.Item(index)) Is PolygonNode AndAlso Not _owner Is target Then
                '複数行の線も改定するため，レイヤーの実体に線情報の実体をもっている．
                'このためコピーを作った場合，依存先が全ての複数行情報に作られてしまうため，
                '依存先の複数行情報を削除しておく
                Me.Item(index).Parent.EndPort = Nothing
            Else
                If action = ConfigMainForm.ClipboardAction.Cut Then
                    placed = CType(Me.Item(index), DiagramElement)
                Else
                    placed = Me.Item(index).Clone()
                    copies.Add(Me.Item(index), placed)
                End If
                ' The new cell is the element's current Column and Row plus the deltas, e.g.
                ' Column 4 with columnDelta -2 lands in column 2.
                target.PlaceNode(placed, placed.Column + columnDelta, placed.Row + rowDelta)

                ' When the parent's EndPort is the destination graph, the parent's offsets follow
                ' the placed cell. Otherwise the Parent link is dropped, and for Cut the parent's
                ' EndPort and offsets are cleared as well.
                If Not placed.Parent Is Nothing Then
                    '同じオブジェクトに移動先
                    If placed.Parent.EndPort Is target Then
                        placed.Parent.OffsetX = placed.Column
                        placed.Parent.OffsetY = placed.Row

                    Else
                        '違う図面レイヤーに移動した場合は依存関係を無視
                        If action = ConfigMainForm.ClipboardAction.Cut Then
                            '移動の場合に移動前の依存情報を消す
                            placed.Parent.EndPort = Nothing
                            placed.Parent.OffsetX = Nothing
                            placed.Parent.OffsetY = Nothing
                        End If
                        placed.Parent = Nothing
                    End If

                End If

                ' A GradientShape whose EndPort is the destination graph has that link undone: the
                ' node at its OffsetX/OffsetY loses its Parent, and the shape loses its EndPort.
                If TypeOf placed Is GradientShape Then
                    shape = CType(placed, GradientShape)
                    If shape.EndPort Is target Then

                        shape.EndPort.NodeAt(shape.OffsetX, shape.OffsetY).Parent = Nothing
                        shape.EndPort = Nothing
                    End If
                End If


            End If
        Next

        'コピーの場合
        If action = ConfigMainForm.ClipboardAction.Copy Then
            ' Only Copy remaps labels, while Cut keeps the original objects and their existing
            ' Label links.
            RemapLabels(copies)
        End If

    End Sub
    ''' <summary>
    ''' For each clone, a Label that was itself cloned in this pass, and so is a key of copies, is
    ''' swapped for its clone and linked back. A Label that was not cloned is kept only when it
    ''' shares the clone's StartPort and is dropped otherwise.
    ''' </summary>
    Private Sub RemapLabels(ByVal copies As Dictionary(Of DiagramElement, DiagramElement))

        For Each element As DiagramElement In copies.Values
            If Not element.Label Is Nothing Then
                If copies.ContainsKey(element.Label) Then
                    element.Label = copies(element.Label)
                    element.Label.Label = element

                Else
                    If Not element.StartPort Is element.Label.StartPort Then
                        element.Label = Nothing
                    End If
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' 配列の座標郡から左上の座標を返す
    ''' </summary>
    ''' <returns>アイテムの左上座標郡</returns>
    Public Function GetTopLeft() As Point
        ' Minimums start at 99999, so an empty selection returns (99999, 99999), and coordinates
        ' at or above that value never lower it.
        Dim minColumn As Integer = 99999
        Dim minRow As Integer = 99999

        For index As Integer = 0 To Me.Count - 1
            If Me.Item(index).Column < minColumn Then
                minColumn = Me.Item(index).Column

            End If

            If Me.Item(index).Row < minRow Then
                minRow = Me.Item(index).Row
            End If
        Next
        Dim topLeft As New Point(minColumn, minRow)
        Return topLeft
    End Function


End Class
