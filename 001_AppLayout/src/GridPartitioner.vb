''' <summary>
''' Divides a rectangle of grid coordinates into three columns and three rows, and sorts a graph's
''' elements into nine lists, one per cell. Both constructors create the empty lists and then call
''' Partition, with either the graph's own bounds or a given rectangle. Partition widens a one- or
''' two-unit side to three and sets four boundaries per axis. It then files each IconItem, and each
''' GradientShape that has an EndPort, if it lies inside. GetCellBounds and the default Boxes
''' property read the result afterwards.
''' </summary>
Public Class GridPartitioner

    Private _Steps As NodeGraph

    Private _Bounds As System.Drawing.Rectangle
    Property Bounds As System.Drawing.Rectangle
        Get
            Return _Bounds
        End Get
        Set(ByVal value As System.Drawing.Rectangle)
            _Bounds = value
        End Set
    End Property

    ''' <summary>
    ''' Numbered bottom row first, BottomLeft 0 to TopRight 8. Partition relies on this order when
    ''' it turns a column and a row into a list index.
    ''' </summary>
    Enum GridCell
        BottomLeft
        BottomCenter
        BottomRight
        MiddleLeft
        MiddleCenter
        MiddleRight
        TopLeft
        TopCenter
        TopRight
    End Enum

    Private _Boxes(8) As System.Collections.Generic.List(Of DiagramElement)
    Default ReadOnly Property Boxes(ByVal i As GridCell) As System.Collections.Generic.List(Of DiagramElement)
        Get
            Return _Boxes(CInt(i))
        End Get
    End Property
    ''' <summary>
    ''' Cell boundaries per axis: a cell spans from index i to index i+1, with index 0 at the
    ''' rectangle's left or top edge.
    ''' </summary>
    Private _X(3) As Integer
    Private _Y(3) As Integer

    ''' <summary>
    ''' The top row spans _Y(0) to _Y(1), the smallest Row values. A value outside GridCell falls
    ''' through every case and yields an empty rectangle.
    ''' </summary>
    Function GetCellBounds(ByVal Index As GridCell) As System.Drawing.Rectangle
        Dim r As New System.Drawing.Rectangle
        Select Case Index
            Case GridCell.TopLeft
                r.X = _X(0)
                r.Y = _Y(0)

                r.Width = Math.Abs(CInt(_X(1) - _X(0)))
                r.Height = Math.Abs(CInt(_Y(1) - _Y(0)))
            Case GridCell.TopCenter
                r.X = _X(1)
                r.Y = _Y(0)

                r.Width = Math.Abs(CInt(_X(2) - _X(1)))
                r.Height = Math.Abs(CInt(_Y(1) - _Y(0)))
            Case GridCell.TopRight
                r.X = _X(2)
                r.Y = _Y(0)

                r.Width = Math.Abs(CInt(_X(3) - _X(2)))
                r.Height = Math.Abs(CInt(_Y(1) - _Y(0)))
            Case GridCell.MiddleLeft
                r.X = _X(0)
                r.Y = _Y(1)

                r.Width = Math.Abs(CInt(_X(1) - _X(0)))
                r.Height = Math.Abs(CInt(_Y(2) - _Y(1)))
            Case GridCell.MiddleCenter
                r.X = _X(1)
                r.Y = _Y(1)

                r.Width = Math.Abs(CInt(_X(2) - _X(1)))
                r.Height = Math.Abs(CInt(_Y(2) - _Y(1)))
            Case GridCell.MiddleRight
                r.X = _X(2)
                r.Y = _Y(1)

                r.Width = Math.Abs(CInt(_X(3) - _X(2)))
                r.Height = Math.Abs(CInt(_Y(2) - _Y(1)))
            Case GridCell.BottomLeft
                r.X = _X(0)
                r.Y = _Y(2)

                r.Width = Math.Abs(CInt(_X(1) - _X(0)))
                r.Height = Math.Abs(CInt(_Y(3) - _Y(2)))
            Case GridCell.BottomCenter
                r.X = _X(1)
                r.Y = _Y(2)

                r.Width = Math.Abs(CInt(_X(2) - _X(1)))
                r.Height = Math.Abs(CInt(_Y(3) - _Y(2)))
            Case GridCell.BottomRight
                r.X = _X(2)
                r.Y = _Y(2)

                r.Width = Math.Abs(CInt(_X(3) - _X(2)))
                r.Height = Math.Abs(CInt(_Y(3) - _Y(2)))
        End Select

        Return r
    End Function
    ''' <summary>
    ''' Elements are appended to the existing lists; InitializeBoxes is what creates them empty.
    ''' </summary>
    Sub Partition(ByVal r As System.Drawing.Rectangle)
        ' Width 1 grows by one unit on each side and width 2 grows rightward, so both become 3.
        ' Other widths, including 0, stay as given.
        Select Case r.Width
            Case 1
                r.X -= 1
                r.Width += 2
            Case 2
                r.Width += 1
        End Select
        Select Case r.Height
            Case 1
                r.Y -= 1
                r.Height += 2
            Case 2
                r.Height += 1
        End Select
        Me.Bounds = r

        ' The remainder decides which columns get the extra units. Width 10 gives boundaries 0, 3,
        ' 7, 10, with the middle column taking one extra. Width 11 gives 0, 4, 7, 11, with each
        ' outer column taking one.
        Select Case CInt(r.Width Mod 3)
            Case 0
                Me._X(0) = r.X
                Me._X(1) = _X(0) + r.Width \ 3
                Me._X(2) = _X(1) + r.Width \ 3
                ' The right column copies the left column's width, so _X(3) equals r.X + r.Width
                ' in all three cases.
                Me._X(3) = _X(2) + _X(1) - _X(0)
            Case 1
                Me._X(0) = r.X
                Me._X(1) = _X(0) + r.Width \ 3
                Me._X(2) = _X(1) + r.Width \ 3 + 1
                Me._X(3) = _X(2) + _X(1) - _X(0)
            Case 2
                Me._X(0) = r.X
                Me._X(1) = _X(0) + r.Width \ 3 + 1
                Me._X(2) = _X(1) + r.Width \ 3
                Me._X(3) = _X(2) + _X(1) - _X(0)
        End Select


        Select Case CInt(r.Height Mod 3)
            Case 0
                Me._Y(0) = r.Y
                Me._Y(1) = _Y(0) + r.Height \ 3
                Me._Y(2) = _Y(1) + r.Height \ 3
                Me._Y(3) = _Y(2) + _Y(1) - _Y(0)
            Case 1
                Me._Y(0) = r.Y
                Me._Y(1) = _Y(0) + r.Height \ 3
                Me._Y(2) = _Y(1) + r.Height \ 3 + 1
                Me._Y(3) = _Y(2) + _Y(1) - _Y(0)
            Case 2
                Me._Y(0) = r.Y
                Me._Y(1) = _Y(0) + r.Height \ 3 + 1
                Me._Y(2) = _Y(1) + r.Height \ 3
                Me._Y(3) = _Y(2) + _Y(1) - _Y(0)
        End Select
        For Each val As DiagramElement In _Steps.Values
            If TypeOf val Is IconItem OrElse (TypeOf val Is GradientShape AndAlso CType(val, GradientShape).EndPort IsNot Nothing) Then
                ' Tested against the widened rectangle, inclusive at both ends, so column r.X +
                ' r.Width already lies outside.
                If val.Column >= r.X AndAlso val.Column <= r.X + r.Width - 1 AndAlso _
                    val.Row >= r.Y AndAlso val.Row <= r.Y + r.Height - 1 Then
                    Dim tx As Integer
                    Dim ty As Integer = val.Column
                    ' tx becomes 1, 2 or 3 for the left, center or right column; ty is reused for
                    ' the row below.
                    If ty < Me._X(1) Then
                        tx = 1
                    ElseIf ty < Me._X(2) Then
                        tx = 2
                    Else
                        tx = 3
                    End If
                    ty = val.Row
                    ' Rows above _Y(1) add 6 and middle rows add 3. With boundaries 0, 3, 6, 9, an
                    ' element at column 4, row 7 gets 2 + 0, which is index 1, BottomCenter.
                    If ty < Me._Y(1) Then
                        tx += 6
                    ElseIf ty < _Y(2) Then
                        tx += 3
                    Else
                        tx += 0
                    End If
                    Me._Boxes(tx - 1).Add(val)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The lists must exist before Partition appends to them.
    ''' </summary>
    Private Sub InitializeBoxes(ByVal r As System.Drawing.Rectangle)
        For i As Integer = 0 To _Boxes.GetUpperBound(0)
            _Boxes(i) = New System.Collections.Generic.List(Of DiagramElement)
        Next
        Partition(r)
    End Sub

    Sub New(ByVal sp As NodeGraph)
        _Steps = sp
        Dim rg As System.Drawing.Rectangle = _Steps.GetBounds(True)
        InitializeBoxes(rg)
    End Sub
    Sub New(ByVal sp As NodeGraph, ByVal rg As System.Drawing.Rectangle)
        _Steps = sp
        InitializeBoxes(rg)
    End Sub
End Class
