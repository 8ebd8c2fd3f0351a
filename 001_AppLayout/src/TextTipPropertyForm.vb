''' <summary>
''' Property panel that edits one TextOverlay, taken from the Focus of the current NodeGraph.
''' Setting CurrentItem caches the cast overlay. PrepareLayout then copies the overlay's position,
''' size, font, colors, alignment, shape, text and linked element into the controls. Each control
''' handler writes its value back to the overlay and calls the base OnChanged. The relation checkbox
''' raises ValueChanged only when the user toggles it, and BindRelation links the overlay with
''' another element in both directions. CurrentItem must hold a non-null item before PrepareLayout
''' or any handler runs, because they all dereference the cached overlay.
''' </summary>
Public Class TextTipPropertyForm
    Inherits ItemSelectorControl


    ''' <summary>
    ''' The overlay being edited, refreshed by each CurrentItem assignment and Nothing when no item
    ''' is set.
    ''' </summary>
    Private CastedTarget As TextOverlay
    ''' <summary>
    ''' True only while the RelationSelected setter changes the checkbox, so the CheckedChanged
    ''' handler can tell a programmatic change from a user click.
    ''' </summary>
    Private RelationChecked As Boolean
    ''' <summary>
    ''' 連携先選択確定イベント発生デリゲート
    ''' </summary>
    Public Delegate Sub ValueChangedHandler()
    ''' <summary>
    ''' Raised only when the checkbox changes outside the RelationSelected setter, that is, from a
    ''' user click.
    ''' </summary>
    Public Event ValueChanged As ValueChangedHandler

    ''' <summary>
    ''' 連携選択チェックボックスのチェック状態
    ''' </summary>
    Public Property RelationSelected() As Boolean
        Get
            Return RelationSelectCheck.Checked
        End Get
        Set(ByVal value As Boolean)
            ' CheckedChanged fires synchronously during the assignment below when the value
            ' differs. Setting the flag first keeps programmatic changes, such as BindRelation
            ' clearing the box, from raising ValueChanged.
            RelationChecked = True
            RelationSelectCheck.Checked = value
            RelationChecked = False
        End Set
    End Property


    ' ターゲットをデータとして受け取るコントロール
    Public Overrides Property CurrentItem() As NodeGraph
        Set(ByVal value As NodeGraph)
            MyBase.CurrentItem = value
            If Not MyBase.CurrentItem Is Nothing Then
                ' CType throws InvalidCastException if Focus holds something other than a
                ' TextOverlay. A Focus of Nothing leaves CastedTarget as Nothing.
                CastedTarget = CType(MyBase.CurrentItem.Focus, TextOverlay)
            Else
                CastedTarget = Nothing
            End If
        End Set
        Get
            Return MyBase.CurrentItem
        End Get
    End Property

    ' 現在のターゲットに連携先をセットする（GUIから呼ばれる想定）
    Public Sub BindRelation(ByVal tipTarget As DiagramElement)
        ' 自身のターゲットに対して連携を設定
        CastedTarget.Label = tipTarget
        ' 相手に対しても自分を返す想定
        tipTarget.Label = CastedTarget
        ' 連携先選択の解除
        RelationSelected = False
    End Sub

    ' 更新処理
    Public Overrides Sub PrepareLayout()
        MyBase.PrepareLayout()
        PositionLabel.Text = GraphicsUtil.FormatCoordinates(CastedTarget.Column, CastedTarget.Row)
        ' Combo indexes are one less than the size, so a width of 3 selects index 2. Changing
        ' SelectedIndex here fires the width handler, which writes the same size back and calls
        ' OnChanged.
        WidthCombo.SelectedIndex = CastedTarget.Size.Width - 1
        ' Each size handler takes the other dimension from the overlay's current Size, so
        ' refilling width and then height never overwrites the dimension not being edited.
        HeightCombo.SelectedIndex = CastedTarget.Size.Height - 1
        FontLabel.Text = GraphicsUtil.DescribeFont(CastedTarget.TextFont)
        ForeColorLabel.Text = GraphicsUtil.GetColorName(CastedTarget.TextColor)
        BackColorLabel.Text = GraphicsUtil.GetColorName(CastedTarget.OutlineColor)
        ' Match2Combo and Match2BackgroundCombo turn the enum values into combo positions. An
        ' assignment that changes the index also fires the matching handler, which writes the
        ' mapped value back.
        AlignCombo.SelectedIndex = Match2Combo(CastedTarget.Alignment)
        ShapeCombo.SelectedIndex = Match2BackgroundCombo(CastedTarget.Shape)
        ' This assignment fires TextChanged, which writes Content back and calls OnChanged.
        TextBox.Text = CastedTarget.Content
        If CastedTarget.Label IsNot Nothing Then
            ' Shows the linked element's grid position, formatted the same way as this overlay's
            ' own position. The label is blank when there is no link.
            RelationTipLabel.Text = GraphicsUtil.FormatCoordinates(CastedTarget.Label.Column, CastedTarget.Label.Row)
        Else
            RelationTipLabel.Text = ""
        End If
        TextBox.Focus()
    End Sub

    Private Sub SizeXPieceCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WidthCombo.SelectedIndexChanged
        ' Index 0 gives width 1. With no selection the index is -1, which gives a width of 0.
        CastedTarget.Size = New System.Drawing.Size(WidthCombo.SelectedIndex + 1, CastedTarget.Size.Height)
        MyBase.OnChanged()
    End Sub
    Private Sub SizeYPieceCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeightCombo.SelectedIndexChanged
        CastedTarget.Size = New System.Drawing.Size(CastedTarget.Size.Width, HeightCombo.SelectedIndex + 1)
        MyBase.OnChanged()
    End Sub

    ''' <summary>
    ''' Combo order is tetragon, the four corner cuts, the four arrows, then roundRect, the same
    ''' order Match2BackgroundEnum uses. An unlisted shape maps to index 7 (ArrowUp), while
    ''' Match2BackgroundEnum maps an unlisted index to roundRect, so those two fallbacks do not
    ''' round-trip.
    ''' </summary>
    Private Function Match2BackgroundCombo(ByVal visualEffect As TextOverlay.OutlineShape) As Integer
        Select Case visualEffect
            Case TextOverlay.OutlineShape.fg_tetragon
                Return 0
            Case TextOverlay.OutlineShape.fg_lackTopLeft
                Return 1
            Case TextOverlay.OutlineShape.fg_lackTopRight
                Return 2
            Case TextOverlay.OutlineShape.fg_lackBottomRight
                Return 3
            Case TextOverlay.OutlineShape.fg_lacktBottomLeft
                Return 4
            Case TextOverlay.OutlineShape.fg_ArrowLeft
                Return 5
            Case TextOverlay.OutlineShape.fg_ArrowRight
                Return 6
            Case TextOverlay.OutlineShape.fg_ArrowUp
                Return 7
            Case TextOverlay.OutlineShape.fg_ArrowBottom
                Return 8
            Case TextOverlay.OutlineShape.fg_roundRect
                Return 9
            Case Else
                Return 7
        End Select
    End Function
    Private Function Match2BackgroundEnum(ByVal index As Integer) As TextOverlay.OutlineShape
        Select Case index
            Case 0
                Return TextOverlay.OutlineShape.fg_tetragon
            Case 1
                Return TextOverlay.OutlineShape.fg_lackTopLeft
            Case 2
                Return TextOverlay.OutlineShape.fg_lackTopRight
            Case 3
                Return TextOverlay.OutlineShape.fg_lackBottomRight
            Case 4
                Return TextOverlay.OutlineShape.fg_lacktBottomLeft
            Case 5
                Return TextOverlay.OutlineShape.fg_ArrowLeft
            Case 6
                Return TextOverlay.OutlineShape.fg_ArrowRight
            Case 7
                Return TextOverlay.OutlineShape.fg_ArrowUp
            Case 8
                Return TextOverlay.OutlineShape.fg_ArrowBottom
            Case 9
                Return TextOverlay.OutlineShape.fg_roundRect
            Case Else
                Return TextOverlay.OutlineShape.fg_roundRect
        End Select
    End Function
    ''' <summary>
    ''' Combo order is Bottom, Middle, Top rows, each as Center, Left, Right; for example,
    ''' MiddleLeft gives 4. Match2AlignEnum uses the same order, and both fall back to TopRight at
    ''' index 8.
    ''' </summary>
    Private Function Match2Combo(ByVal visualEffect As TextOverlay.AnchorPosition) As Integer
        Select Case visualEffect
            Case TextOverlay.AnchorPosition.BottomCenter
                Return 0
            Case TextOverlay.AnchorPosition.BottomLeft
                Return 1
            Case TextOverlay.AnchorPosition.BottomRight
                Return 2
            Case TextOverlay.AnchorPosition.MiddleCenter
                Return 3
            Case TextOverlay.AnchorPosition.MiddleLeft
                Return 4
            Case TextOverlay.AnchorPosition.MiddleRight
                Return 5
            Case TextOverlay.AnchorPosition.TopCenter
                Return 6
            Case TextOverlay.AnchorPosition.TopLeft
                Return 7
            Case TextOverlay.AnchorPosition.TopRight
                Return 8
            Case Else
                Return 8
        End Select
    End Function
    ''' <summary>
    ''' An index of -1 (no selection) or one past 8 falls back to TopRight.
    ''' </summary>
    Private Function Match2AlignEnum(ByVal index As Integer) As TextOverlay.AnchorPosition
        Select Case index
            Case 0
                Return TextOverlay.AnchorPosition.BottomCenter
            Case 1
                Return TextOverlay.AnchorPosition.BottomLeft
            Case 2
                Return TextOverlay.AnchorPosition.BottomRight
            Case 3
                Return TextOverlay.AnchorPosition.MiddleCenter
            Case 4
                Return TextOverlay.AnchorPosition.MiddleLeft
            Case 5
                Return TextOverlay.AnchorPosition.MiddleRight
            Case 6
                Return TextOverlay.AnchorPosition.TopCenter
            Case 7
                Return TextOverlay.AnchorPosition.TopLeft
            Case 8
                Return TextOverlay.AnchorPosition.TopRight
            Case Else
                Return TextOverlay.AnchorPosition.TopRight
        End Select
    End Function

    Private Sub TextTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox.TextChanged
        ' This runs for user typing and also for the TextBox.Text assignment in PrepareLayout, so
        ' refreshing the panel calls OnChanged too.
        CastedTarget.Content = TextBox.Text
        MyBase.OnChanged()
    End Sub

    Private Sub FontCallPush(ByVal sender As Object, ByVal e As EventArgs) Handles FontButton.Click
        FontDialog.Font = CastedTarget.TextFont
        FontDialog.FontMustExist = True
        FontDialog.ShowApply = False
        FontDialog.ShowEffects = True
        FontDialog.ShowColor = False
        ' Only OK applies the font. PrepareLayout then refreshes the font label and reloads every
        ' control, which may fire other change handlers before OnChanged below.
        If FontDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            CastedTarget.TextFont = FontDialog.Font
            ' データ更新に伴い表示再変更
            PrepareLayout()
            MyBase.OnChanged()
        End If
    End Sub

    Private Sub ForeColorCallPush(ByVal sender As Object, ByVal e As EventArgs) Handles ForeColorButton.Click
        ColorDialog.Color = CastedTarget.TextColor
        If ColorDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' ColorDialog is shared with the back-color button. It is seeded from the overlay's
            ' own color each time, so it starts from the current value.
            CastedTarget.TextColor = ColorDialog.Color
            PrepareLayout()
            MyBase.OnChanged()
        End If
    End Sub

    Private Sub BackColorCallPush(ByVal sender As Object, ByVal e As EventArgs) Handles BackColorButton.Click
        ColorDialog.Color = CastedTarget.OutlineColor
        If ColorDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            CastedTarget.OutlineColor = ColorDialog.Color
            PrepareLayout()
            MyBase.OnChanged()
        End If
    End Sub

    Private Sub AlignComboChanged(ByVal sender As Object, ByVal e As EventArgs) Handles AlignCombo.SelectedIndexChanged
        CastedTarget.Alignment = Match2AlignEnum(AlignCombo.SelectedIndex)
        MyBase.OnChanged()
    End Sub
    Private Sub BackgroundFigureCombobox_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles ShapeCombo.SelectedIndexChanged
        CastedTarget.Shape = Match2BackgroundEnum(ShapeCombo.SelectedIndex)
        MyBase.OnChanged()
    End Sub
    Private Sub BackColorTransparentButton_Pushed(ByVal sender As Object, ByVal e As EventArgs) Handles TransparentButton.Click
        ' Sets the outline color directly without a dialog. PrepareLayout shows its name in the
        ' back-color label.
        CastedTarget.OutlineColor = Color.Transparent
        PrepareLayout()
        MyBase.OnChanged()
    End Sub

    Private Sub StartRelationSelect(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Going through the property sets the suppress flag, so starting selection this way does
        ' not raise ValueChanged.
        RelationSelected = True
    End Sub

    Private Sub RelationSelectCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RelationSelectCheck.CheckedChanged
        ' 処理中なら何もしない
        If RelationChecked Then
            Exit Sub
        End If
        RaiseEvent ValueChanged()
    End Sub
End Class
