' Provides the editing surface for a layer set. A separate layer window, IconLayer, is kept
' aligned over BackgroundPanel, and mouse, drag-and-drop and context-menu input on it becomes chip
' creation, selection, movement, deletion, copy and paste, and gate linking, with one property
' panel shown for whatever is focused. _GetNowForm derives the current mode from flags held by the
' property panels, and most handlers branch on it, so a placement mode started in a panel blocks
' normal editing until that panel clears its flag. The selection lives in CopyAndPasteQueue, the
' cut or copy source in SauseClipboard, and the last clicked cell in ClickedX and ClickedY, which
' the menu handlers read later. Closing either window becomes hide-and-save, and creating or
' opening a layer set resets the shown layer, realigns the window and rebuilds the layer tree
' before LayerSetOpened is raised.
Imports System.IO
Imports priterex.capture

''' <summary>編集機能を提供するフォーム</summary>
Partial Public Class ConfigMainForm

#Region "enum EditMode -- 編集中のメインフォームの状態"
    ''' <summary>編集中のメインフォームの状態</summary>
    Public Enum EditMode As Integer
        ''' <summary>通常の動作中</summary>
        Normal = 0
        ''' <summary>ゲートチップのリンク先を選択中</summary>
        GateTipEdit = 1
        ''' <summary>HotKeyの初期表示位置を選択中</summary>
        HotKeyPlacement = 2
        ''' <summary>テキストチップの関連付け先を選択中</summary>
        TextTipPlacement = 3
    End Enum
#End Region
#Region "enum ClipboardAction -- 貼り付け時の動作"
    ''' <summary>
    ''' PastingType holds one of these values, recording which menu command filled SauseClipboard;
    ''' _Paste detaches the elements from their owner only for Cut and passes the value on to
    ''' MoveElements.
    ''' </summary>
    Public Enum ClipboardAction As Integer
        Cut = 0
        Copy = 1
    End Enum
#End Region

    Public Delegate Sub LayerSetOpenedHandler()

    ''' <summary>レイヤーセットを新規作成した時、または開いた時</summary>
    Public Event LayerSetOpened As LayerSetOpenedHandler

    ''' <summary>
    ''' Bit flags of DragEventArgs.KeyState: 4 is set while Shift is held and 8 while Ctrl is held.
    ''' DragOver masks them to choose between Move and Copy.
    ''' </summary>
    Private Const ShiftKeyState As Integer = 4
    Private Const CtrlKeyState As Integer = 8

    ''' <summary>
    ''' A single shared 1x1 item that is pinned to empty cells to show the hover position. Its
    ''' Column and Row are rewritten on every move, and its BaseColor is also copied onto chips
    ''' under the cursor.
    ''' </summary>
    Private CursorMarker As IconItem
    ''' <summary>
    ''' Assigned only by NowObjectChanged. It stays Nothing until the first call, and
    ''' ValidateChildren treats Nothing as valid.
    ''' </summary>
    Private CurrentPropertyPanel As ItemSelectorControl
    ''' <summary>
    ''' Stored when the gate panel picks a target layer. It is read when the Idle effect completes,
    ''' which is when the gate is actually relinked.
    ''' </summary>
    Private LinkTargetLayer As NodeGraph
    ''' <summary>
    ''' Grid cell of the last left or right click in Normal mode. The add-chip menu items and Paste
    ''' use it as their target, so a menu command acts on the cell that was under the cursor when
    ''' the menu opened.
    ''' </summary>
    Private ClickedX As Integer
    Private ClickedY As Integer
    ''' <summary>
    ''' True while an acceptable drag hovers over the surface, which makes NowObjectChanged show
    ''' DragDropPanel when nothing is focused. It is cleared on drop, on mouse enter or leave, and
    ''' on a plain mouse move.
    ''' </summary>
    Private IsDragAndDroppedLinkGate As Boolean = False
    ''' <summary>
    ''' While True, NowObjectChanged returns at once. OnEffectCompleted sets it around the tree
    ''' rebuild, so any panel switch reached during that rebuild leaves the panels as they are.
    ''' </summary>
    Private SuppressPanelUpdate As Boolean = False
    ''' <summary>
    ''' The current chip selection. The constructor creates it, so the mouse and menu handlers use
    ''' it without a Nothing check.
    ''' </summary>
    Private CopyAndPasteQueue As ElementSelection
    ''' <summary>
    ''' Grid cell where the selection was grabbed. It advances after each successful move, so every
    ''' move applies only the delta since the previous one.
    ''' </summary>
    Private GrabbedPoint As Point
    ''' <summary>
    ''' A clone of the selection made by Cut or Copy. Nothing means there is nothing to paste, which
    ''' the right-click menu uses to enable Paste; it is cleared after a paste and on close.
    ''' </summary>
    Private SauseClipboard As ElementSelection
    Private PastingType As ClipboardAction
    ''' <summary>
    ''' Declared WithEvents so the handlers marked Handles _generalForm attach to each new instance
    ''' that _AllSetting assigns.
    ''' </summary>
    Private WithEvents _generalForm As SettingsForm
    ''' <summary>
    ''' Disposed and recreated each time the default settings window is opened.
    ''' </summary>
    Private DefaultConfigPopup As TipDefaultForm

    ''' <summary>
    ''' The layer set being edited. _SetActive, NowObjectChanged and the close handler dereference
    ''' it without a Nothing check, so it has to be assigned before the form is shown.
    ''' </summary>
    Public Property LayerSetDocument As SettingsStore

    ''' <summary>その時にユーザーが何をしているかを返す</summary>
    Private Function _GetNowForm() As EditMode
        ' The checks run in a fixed order, so if more than one panel flag is set, gate linking
        ' wins over hotkey placement, which wins over text placement.
        If Me.LinkGateTipPanel.ShootLinkChecked Then
            Return EditMode.GateTipEdit
        ElseIf Me.HotKeyPanel.IsStartPositionSelectMode Then
            Return EditMode.HotKeyPlacement
        ElseIf Me.TextTipPanel.RelationSelected Then
            Return EditMode.TextTipPlacement
        End If

        ' Normal is returned only when none of the three panel flags is set.
        Return EditMode.Normal
    End Function
    ''' <summary>
    ''' Activate raises Activated, which runs _SetActive and realigns the layer window. A form hidden
    ''' without Deactivate (Mono's hide) still counts as active and raises none, so _SetActive runs
    ''' here first, and Activate takes activation back from the layer window it shows.
    ''' </summary>
    Public Overrides Sub UpdateClipRegions()
        MyBase.UpdateClipRegions()
        Show()
        Me._SetActive()
        Activate()
    End Sub
    ''' <summary>アクティブになった時に表示を整える</summary>
    Private Sub _SelfToFront(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        Me._SetActive()
    End Sub
    ''' <summary>背景色とタイトルを更新してサイズを合わせ、レイヤー画面が見えてなかったら表示する</summary>
    Private Sub _SetActive()
        ' The title is rebuilt on every activation from App.LayerSetFile, so an empty path shows
        ' empty angle brackets.
        Me.BackgroundPanel.BackColor = App.BackgroundColor
        Me.Text = "編集画面 <" & App.LayerSetFile & ">"
        Me._SetSize()

        ' Only while the layer window is hidden is it shown, owned by this form, and given the
        ' document and a fresh tree; later activations only realign it.
        If Not Me.IconLayer.Visible Then
            Me.IconLayer.Show(Me)
            Me.LayersControl.Catalog = Me.LayerSetDocument
            Me.LayersControl.RebuildTree()
        End If
    End Sub
    ''' <summary>
    ''' Closing the form validates only what the user can edit, the shown property panel. Mono's close
    ''' validates every control, the hidden panels with no chip or an empty name too.
    ''' </summary>
    Public Overrides Function ValidateChildren() As Boolean
        ' With no panel shown yet there is nothing to validate, and closing goes ahead.
        Return Me.CurrentPropertyPanel Is Nothing OrElse Me.CurrentPropertyPanel.ValidateChildren()
    End Function
    ''' <summary>フォームを閉じる時に閉じる動作を止めて代わりにふたつのフォームを隠す</summary>
    Private Sub _HideInsteadClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' An Application.Exit call lets the form close without hiding or saving anything.
        If e.CloseReason = Windows.Forms.CloseReason.ApplicationExitCall Then Return

        ' 全体設定が開いていたら先に閉じる
        If Me._generalForm IsNot Nothing AndAlso Me._generalForm.Visible Then
            Me._generalForm.Close()
            If Me._generalForm.Visible Then
                e.Cancel = True
                Return
            End If
        End If

        ' Cancel is set on every other path, so a user close only hides; the form and the layer
        ' window stay alive and are reused the next time they are shown.
        e.Cancel = True

        ' フォームの表示を消す

        Me.IconLayer.CurrentItem.Pinned = Nothing
        Me.LinkGateTipPanel.ShootLinkChecked = False
        Me.HotKeyPanel.IsStartPositionSelectMode = False
        ' The selection and the pending clipboard are dropped, so nothing stays selected and
        ' nothing can be pasted after reopening.
        If Me.CopyAndPasteQueue IsNot Nothing Then
            Me.CopyAndPasteQueue.ClearSelection()
        End If
        If Me.SauseClipboard IsNot Nothing Then
            Me.SauseClipboard.ClearSelection()
            Me.SauseClipboard = Nothing
        End If

        ' App is saved before the layer set, so it is written even when no layer set file is
        ' chosen.
        App.SaveToFile()

        ' With no path, the save dialog is offered once. If it is cancelled the path stays empty,
        ' the layer set is not written, and the warning below is shown instead.
        If App.LayerSetFile = "" Then
            MessageBox.Show("レイヤーセットの保存先ファイル名が指定されていません。" & vbNewLine & _
                            "ファイル名を指定してください。", _
                            "保存先ﾚｲﾔｰｾｯﾄﾌｧｲﾙの指定", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Information)
            Me.LayerSetSaveDialog.CheckFileExists = False
            Me.LayerSetSaveDialog.AddExtension = True
            Me.LayerSetSaveDialog.OverwritePrompt = True
            Me.LayerSetSaveDialog.DefaultExt = "lys"
            Me.LayerSetSaveDialog.Filter = "ﾚｲﾔｰｾｯﾄﾌｧｲﾙ(*.lys)|*.lys|All files (*.*)|*.*"
            Me.LayerSetSaveDialog.Title = "新規ﾚｲﾔｰｾｯﾄの保存先"
            If Me.LayerSetSaveDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                App.LayerSetFile = Me.LayerSetSaveDialog.FileName
            End If
        End If
        ' Checked again after the dialog, because the dialog may have supplied the path.
        If App.LayerSetFile <> "" Then
            Me.LayerSetDocument.SaveFile(App.LayerSetFile)
        Else
            MessageBox.Show("保存先ファイル名が指定されていないと、設定内容を保存できません", "警告", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ' Closed again unconditionally, since it may have been reopened after the earlier check;
        ' then both windows are hidden.
        If Me._generalForm IsNot Nothing Then Me._generalForm.Close()
        Me.Hide()
        Me.IconLayer.Hide()
    End Sub
    ''' <summary>ゲートチップのリンク先選択中はズーム量をリンク先表示に反映する</summary>
    Public Overrides Sub OnZoomChanged(ByVal e As Double)
        ' The base zoom handling runs first.
        MyBase.OnZoomChanged(e)
        ' While a link target is being chosen, the zoom delta is also added to the preview's scale
        ' so the target layer preview zooms in step; a delta of 10 on a pattern scale of 100 gives
        ' 110.
        If Me._GetNowForm() = EditMode.GateTipEdit Then
            Me.IconLayer.CustomPatternScale += e
        End If
    End Sub

#Region "Forms Event -- フォームのイベント"
    ''' <summary>フォームが移動した時、レイヤー画面の位置を合わせる</summary>
    Private Sub _Moving(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Move
        ' The layer window is a separate top-level window placed in screen coordinates, so it must
        ' be realigned whenever this form moves.
        Call Me._SetSize()
    End Sub

    Private Sub _Resized(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub

    ''' <summary>レイヤー画面をBackgroundPanelの位置と大きさに合わせる</summary>
    Private Sub _SetSize()
        ' Does nothing until IconLayer exists.
        If Me.IconLayer Is Nothing Then Return
        ' BackgroundPanel.Location is in its parent's client coordinates, so the parent's
        ' PointToScreen converts it before comparing with the layer window's screen position. When
        ' position and size already match, only the layout is refreshed; otherwise moving and
        ' resizing the window are left to redo it.
        If Me.IconLayer.Size = Me.BackgroundPanel.Size AndAlso Me.IconLayer.Location = Me.BackgroundPanel.Parent.PointToScreen(Me.BackgroundPanel.Location) Then
            Me.IconLayer.RefreshLayout()
        Else
            Me.IconLayer.Location = Me.BackgroundPanel.Parent.PointToScreen(Me.BackgroundPanel.Location)
            Me.IconLayer.Size = Me.BackgroundPanel.Size
        End If
        ' The scroll range is recomputed on every alignment, so it follows content and scale
        ' changes.
        Me._SetScrollRange()
    End Sub

    ''' <summary>スクロールバーの範囲を表示内容に合わせる</summary>
    Private Sub _SetScrollRange()
        ' Each bound adds a 20-unit margin around ContentBounds and divides by Scale as a
        ' percentage. With ContentBounds.Y = -40, Bottom = 300 and Scale = 200, Minimum is
        ' (-60)*100/200 = -30 and Maximum is 320*100/200 = 160; at Scale 100 the bounds equal the
        ' margin-padded content.
        Me.VerticalScrollBar.Minimum = CInt((Me.IconLayer.ContentBounds.Y - 20) * 100 / Me.IconLayer.CurrentItem.Scale)
        Me.VerticalScrollBar.Maximum = CInt((Me.IconLayer.ContentBounds.Bottom + 20) * 100 / Me.IconLayer.CurrentItem.Scale)
        Me.HorizontalScrollBar.Minimum = CInt((Me.IconLayer.ContentBounds.X - 20) * 100 / Me.IconLayer.CurrentItem.Scale)
        Me.HorizontalScrollBar.Maximum = CInt((Me.IconLayer.ContentBounds.Right + 20) * 100 / Me.IconLayer.CurrentItem.Scale)
        ' With LargeChange 80, a WinForms scroll bar can be dragged only up to Maximum minus 79,
        ' and each arrow click moves it 5.
        Me.VerticalScrollBar.SmallChange = 5
        Me.VerticalScrollBar.LargeChange = 80
        Me.HorizontalScrollBar.SmallChange = 5
        Me.HorizontalScrollBar.LargeChange = 80
    End Sub

    ''' <summary>
    ''' The selection object is created before any mouse handler can run, and the marker is prepared
    ''' last.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で、初期化を追加します。
        Me.Initialize()
        Me.CopyAndPasteQueue = New ElementSelection()

        Me.InitializeCursorMarker()
    End Sub

    ''' <summary>カーソル位置を示すマーカーを初期化</summary>
    Private Sub InitializeCursorMarker()
        ' The marker starts as a 1x1 item at cell 0,0; its gold BaseColor is also what hovered
        ' chips are recoloured with.
        Me.CursorMarker = New IconItem()
        Me.CursorMarker.Column = 0
        Me.CursorMarker.Row = 0
        Me.CursorMarker.Size = New Size(1, 1)
        Me.CursorMarker.BaseColor = Color.Gold
    End Sub
    ''' <summary>仮想画面のスクロール位置を変更した時</summary>
    Private Sub On_ScrollBar_Scrolled(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles HorizontalScrollBar.Scroll
        ' The scroll bar value is copied straight into the pan offset, in the same units as the
        ' range from _SetScrollRange, and the window is repainted.
        Me.IconLayer.PanX = Me.HorizontalScrollBar.Value
        Me.IconLayer.Invalidate()
    End Sub
    ''' <summary>仮想画面のスクロール位置を変更した時</summary>
    Private Sub On_ScrollBarV_Scrolled(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles VerticalScrollBar.Scroll
        ' Same as the horizontal handler, for the vertical pan offset.
        Me.IconLayer.PanY = Me.VerticalScrollBar.Value
        Me.IconLayer.Invalidate()
    End Sub
    ''' <summary>マウス位置のチップ、またはカーソルマーカーを指定する</summary>
    Private Sub _SetScreenPoint(ByVal x As Integer, ByVal y As Integer)
        ' The overloads default the layer to the shown one and useNoChip to False.
        Me._SetScreenPoint(x, y, Me.IconLayer.CurrentItem)
    End Sub
    Private Sub _SetScreenPoint(ByVal x As Integer, ByVal y As Integer, ByVal useNoChip As Boolean)
        Me._SetScreenPoint(x, y, Me.IconLayer.CurrentItem, useNoChip)
    End Sub
    Private Sub _SetScreenPoint(ByVal x As Integer, ByVal y As Integer, ByVal layer As NodeGraph)
        Me._SetScreenPoint(x, y, layer, False)
    End Sub
    Private Sub _SetScreenPoint(ByVal x As Integer, ByVal y As Integer, ByVal layer As NodeGraph, ByVal useNoChip As Boolean)
        ' Converts the panel pixel position into a cell of the given layer, which in link mode is
        ' the gate's target rather than the shown layer.
        Dim BackgroundPoint As Point = Me.IconLayer.ScreenToItem(x, y, layer)
        ' Three outcomes: a chip in the cell is pinned and its BaseColor is overwritten with the
        ' marker colour; an empty cell with useNoChip pins nothing, which the placement modes rely
        ' on to reject clicks on empty cells; otherwise the shared marker moves to the cell and is
        ' pinned.
        If layer.HasNodeAt(BackgroundPoint.X, BackgroundPoint.Y) Then
            layer.Pinned = layer.NodeAt(BackgroundPoint.X, BackgroundPoint.Y)
            layer.Pinned.BaseColor = Me.CursorMarker.BaseColor
        ElseIf useNoChip Then
            layer.Pinned = Nothing
        Else
            Me.CursorMarker.Column = BackgroundPoint.X
            Me.CursorMarker.Row = BackgroundPoint.Y
            layer.Pinned = Me.CursorMarker
        End If
        ' The window is repainted in every case so the pin change shows at once.
        Me.IconLayer.Invalidate()
    End Sub
#End Region

#Region "Drag and Drop"
    ''' <summary>ファイルやリンクが仮想スクリーンにドロップされた時、ファイルチップを作る</summary>
    Private Sub On_BackGroundPanel_DragDropped(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles BackgroundPanel.DragDrop, IconLayer.DragDrop
        ' ドラッグされたデータ形式を調べ、
        ' ファイルドロップ形式のときは、
        ' ドロップされたファイル名の配列を取得する
        Dim FileNames As String = ""
        ' Only the first name of a file drop is used. DragOver sets an effect regardless of file
        ' count, so with several files the rest are ignored.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim FileNamesArray() As String = _
                CType(e.Data.GetData(DataFormats.FileDrop), String())
            FileNames = FileNamesArray(0)
        ElseIf e.Data.GetDataPresent("UniformResourceLocator") Then
            FileNames = e.Data.GetData(DataFormats.Text).ToString
        End If

        ' ドロップ効果ごとにコピーか移動かを決める
        Select Case e.Effect
            Case Windows.Forms.DragDropEffects.Copy
                Call Me.CreateFileTip(FileNames, Me.IconLayer.CurrentItem.Pinned.Column, Me.IconLayer.CurrentItem.Pinned.Row, True)
            Case Windows.Forms.DragDropEffects.Move
                Call Me.CreateFileTip(FileNames, Me.IconLayer.CurrentItem.Pinned.Column, Me.IconLayer.CurrentItem.Pinned.Row, False)
        End Select

        ' The drag flag is dropped and the panels are re-chosen, then focus comes back to this
        ' form from the drag source.
        Me.IsDragAndDroppedLinkGate = False
        Me.NowObjectChanged()
        Me.IconLayer.Invalidate()
        Me.Activate()
    End Sub

    ''' <summary>仮想スクリーン上にファイルがドラッグされてきた時</summary>
    Private Sub On_BackGroundPanel_DragEntered(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles BackgroundPanel.DragEnter, IconLayer.DragEnter
        ' リンクの時はUniformResourceLocatorというフォーマットになっている

        If (Me._GetNowForm <> EditMode.Normal) Then
            e.Effect = Windows.Forms.DragDropEffects.None
            Return
        End If

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim FileNames() As String = _
            CType(e.Data.GetData(DataFormats.FileDrop), String())
            ' ドロップされたファイル数が１つの時は、コピー
            If FileNames.Length = 1 Then
                e.Effect = Windows.Forms.DragDropEffects.Copy
            End If
        ElseIf e.Data.GetDataPresent("UniformResourceLocator") Then
            e.Effect = Windows.Forms.DragDropEffects.Copy
        Else
            e.Effect = Windows.Forms.DragDropEffects.None
            Return
        End If

        ' Reaching here means the data is usable, so the flag is set and NowObjectChanged shows
        ' DragDropPanel when nothing is focused.
        Me.IsDragAndDroppedLinkGate = True
        Me.NowObjectChanged()
    End Sub
    ''' <summary>仮想スクリーン上をドラッグしている時、ドロップ効果を決める</summary>
    Private Sub On_BackGroundPanel_DragOvered(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles BackgroundPanel.DragOver, IconLayer.DragOver
        If (Me._GetNowForm <> EditMode.Normal) Then
            e.Effect = Windows.Forms.DragDropEffects.None
            Return
        End If

        If Not e.Data.GetDataPresent(DataFormats.FileDrop) _
            AndAlso Not e.Data.GetDataPresent("UniformResourceLocator") Then
            e.Effect = Windows.Forms.DragDropEffects.None
            Return
        End If

        ' Drag coordinates are in screen pixels, unlike mouse event coordinates, so they are
        ' converted to BackgroundPanel client pixels before the cell is pinned.
        Dim objectLocation As Point = Me.BackgroundPanel.PointToClient(New Point(e.X, e.Y))
        Call Me._SetScreenPoint(objectLocation.X, objectLocation.Y)
        ' Over a chip that is not a PolygonNode the drop is refused; over a PolygonNode the effect
        ' is left as it was. On an empty cell Shift wins over Ctrl, so KeyState 12 with both held
        ' gives 12 And 4 = 4 and picks Move; with neither key, App.TextChipDefaultCreate chooses
        ' Copy or Move.
        If Me.IconLayer.CurrentItem.HasNodeAt(Me.IconLayer.CurrentItem.Pinned.Column, Me.IconLayer.CurrentItem.Pinned.Row) Then
            If Not TypeOf Me.IconLayer.CurrentItem.NodeAt(Me.IconLayer.CurrentItem.Pinned.Column, Me.IconLayer.CurrentItem.Pinned.Row) Is PolygonNode Then
                e.Effect = Windows.Forms.DragDropEffects.None
                Return
            End If
        ElseIf (e.KeyState And ShiftKeyState) = ShiftKeyState Then
            e.Effect = Windows.Forms.DragDropEffects.Move
        ElseIf (e.KeyState And CtrlKeyState) = CtrlKeyState Then
            e.Effect = Windows.Forms.DragDropEffects.Copy
        ElseIf App.TextChipDefaultCreate Then
            e.Effect = Windows.Forms.DragDropEffects.Copy
        Else
            e.Effect = Windows.Forms.DragDropEffects.Move
        End If
    End Sub
#End Region

#Region "Mouse Event -- マウスイベント"
    ''' <summary>ゲートチップをダブルクリックした時、リンク先のレイヤーへ移動する</summary>
    Private Sub On_BackGroundPanel_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BackgroundPanel.MouseDoubleClick, IconLayer.MouseDoubleClick
        ' A gate with a target is focused and the ZoomIn effect starts; when it completes,
        ' OnEffectCompleted moves the tree selection to whatever layer is then shown.
        Dim BackgroundPoint As Point = Me.IconLayer.ScreenToItem(e.X, e.Y)
        If Me.IconLayer.CurrentItem.HasNodeAt(BackgroundPoint.X, BackgroundPoint.Y) AndAlso TypeOf Me.IconLayer.CurrentItem.NodeAt(BackgroundPoint.X, BackgroundPoint.Y) Is GradientShape Then
            Dim gate As GradientShape = CType(Me.IconLayer.CurrentItem.NodeAt(BackgroundPoint.X, BackgroundPoint.Y), GradientShape)
            If gate.EndPort IsNot Nothing Then
                Me.IconLayer.CurrentItem.Focus = gate
                Me.StartEffect(DisplaySettings.ZoomLevel.ZoomIn)
            End If
        End If
    End Sub
    Private Sub On_BackGroundPanel_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BackgroundPanel.MouseClick, IconLayer.MouseClicked

    End Sub
    ''' <summary>左ボタンを押した時、チップを掴むか範囲選択を始める</summary>
    Private Sub On_BackGroundPanel_MouseDowned(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BackgroundPanel.MouseDown, IconLayer.MouseDown
        ' Grabbing and rubber-band selection run only in Normal mode and only with the left
        ' button.
        If Me._GetNowForm <> EditMode.Normal Then Return
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        Dim BackgroundPoint As Point = Me.IconLayer.ScreenToItem(e.X, e.Y)
        ' On a chip, the grab cell is remembered for dragging. When the chip's IsVisible is False,
        ' a rectangle with equal start and end selects just that one cell.
        If Me.IconLayer.CurrentItem.HasNodeAt(BackgroundPoint.X, BackgroundPoint.Y) Then
            Me.GrabbedPoint = BackgroundPoint
            If Not Me.IconLayer.CurrentItem.NodeAt(BackgroundPoint.X, BackgroundPoint.Y).IsVisible Then
                Me.CopyAndPasteQueue.SelectInRectangle(Me.IconLayer.CurrentItem, BackgroundPoint, BackgroundPoint)
            End If
        Else
            ' On an empty cell, the selection is cleared and a rubber band starts in pixel
            ' coordinates, with zero size until the mouse moves.
            Me.CopyAndPasteQueue.ClearSelection()
            Me.IconLayer.IsSelecting = True
            Me.IconLayer.DragStart = New Point(e.X, e.Y)
            Me.IconLayer.DragEnd = Me.IconLayer.DragStart
        End If
    End Sub
    ''' <summary>マウスが出入りした時、ドラッグ中の表示を解除する</summary>
    Private Sub On_BackGroundPanel_MouseEnterOrLeave(ByVal sender As Object, ByVal e As EventArgs) Handles BackgroundPanel.MouseEnter, IconLayer.MouseLeave
        ' Bound to the panel's MouseEnter and the layer window's MouseLeave; either drops a hover
        ' left over from a drag that never dropped.
        Me.IsDragAndDroppedLinkGate = False
        Me.NowObjectChanged()
    End Sub
    ''' <summary>モードに合わせて表示を更新</summary>
    Private Sub On_BackGroundPanel_MouseMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BackgroundPanel.MouseMove, IconLayer.MouseMove
        ' With no button held, only the hover pin is updated, per mode. In link mode the cell is
        ' resolved against the focused gate's target layer, so Focus is expected to be a
        ' GradientShape there; the placement modes pass useNoChip so empty cells pin nothing.
        Select Case e.Button
            Case Windows.Forms.MouseButtons.None
                Select Case Me._GetNowForm()
                    Case EditMode.GateTipEdit
                        Call Me._SetScreenPoint(e.X, e.Y, CType(Me.IconLayer.CurrentItem.Focus, GradientShape).EndPort)
                    Case EditMode.Normal
                        Call Me._SetScreenPoint(e.X, e.Y)
                        If Me.IsDragAndDroppedLinkGate Then
                            Me.IsDragAndDroppedLinkGate = False
                            Me.NowObjectChanged()
                        End If
                    Case EditMode.TextTipPlacement
                        Call Me._SetScreenPoint(e.X, e.Y, True)
                    Case EditMode.HotKeyPlacement
                        Call Me._SetScreenPoint(e.X, e.Y, True)
                End Select

            ' A left-button drag in Normal mode either stretches the rubber band or moves the
            ' selection.
            Case Windows.Forms.MouseButtons.Left
                If Me._GetNowForm() = EditMode.Normal Then
                    If Me.IconLayer.IsSelecting Then
                        ' 範囲選択の終点を更新する
                        Me.IconLayer.DragEnd = New Point(e.X, e.Y)
                        Me.IconLayer.Invalidate()
                    ElseIf Me.CopyAndPasteQueue.Count > 0 Then
                        Dim BackgroundPoint As Point = Me.IconLayer.ScreenToItem(e.X, e.Y)

                        ' 掴んだ位置から動いた分だけ選択中のチップを動かす
                        If BackgroundPoint.X <> Me.GrabbedPoint.X OrElse BackgroundPoint.Y <> Me.GrabbedPoint.Y Then
                            If Me.CopyAndPasteQueue.HasUnselectedAt(Me.IconLayer.CurrentItem, BackgroundPoint.X - Me.GrabbedPoint.X, BackgroundPoint.Y - Me.GrabbedPoint.Y) Then
                                Return
                            End If

                            Me.CopyAndPasteQueue.MoveSelection(Me.IconLayer.CurrentItem, BackgroundPoint.X - Me.GrabbedPoint.X, BackgroundPoint.Y - Me.GrabbedPoint.Y)
                            Me.IconLayer.RefreshView()

                            Me.IconLayer.Invalidate()

                            ' Advancing the grab cell makes the next delta relative to this move,
                            ' not to the original grab.
                            Me.GrabbedPoint = BackgroundPoint
                        End If
                    End If
                End If
        End Select
    End Sub
    ''' <summary>マウスボタンを上げた時、範囲選択を確定してクリック動作を振り分ける</summary>
    Private Sub On_BackGroundPanel_MouseUped(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BackgroundPanel.MouseUp, IconLayer.MouseUp
        ' The rubber band's pixel corners are converted to cells only on release, and the
        ' selection is made even for a zero-size band.
        If (Me.IconLayer.IsSelecting) Then
            Me.CopyAndPasteQueue.SelectInRectangle(Me.IconLayer.CurrentItem, Me.IconLayer.ScreenToItem(Me.IconLayer.DragStart.X, Me.IconLayer.DragStart.Y), Me.IconLayer.ScreenToItem(Me.IconLayer.DragEnd.X, Me.IconLayer.DragEnd.Y))
            Me.IconLayer.IsSelecting = False
        End If

        Select Case e.Button
            Case Windows.Forms.MouseButtons.Left
                ' カーソルのモードごとに処理の振り分け
                If Me.CopyAndPasteQueue.Count <= 1 Then Call Me._LeftClickOperation(e)
            Case Windows.Forms.MouseButtons.Right
                Call Me._RightClickOperation(e)
        End Select
    End Sub
    ''' <summary>
    ''' The panel paints once the window manager has placed the shown form, so the layer window is
    ''' realigned here too; a show's _SetActive can run before that and read the form's old place.
    ''' </summary>
    Private Sub On_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles BackgroundPanel.Paint
        MyBase.OnPaint(e)
        Me._SetSize()
    End Sub

    ''' <summary>BackgroundPanelの大きさが変わった時、レイヤー画面を合わせる</summary>
    Private Sub _ResizeSauseObject(ByVal sender As Object, ByVal e As EventArgs) Handles BackgroundPanel.Resize
        Me._SetSize()
    End Sub

    ''' <summary>左クリック動作</summary>
    Private Sub _LeftClickOperation(ByVal e As MouseEventArgs)
        ' In link mode the click cell is taken in the gate's target layer. The old marker is
        ' removed before linking because LinkAddressToGate overwrites the gate's offsets, which
        ' hold the old marker's cell; then the panel is refreshed, link mode is ended and the
        ' target's pin is cleared.
        Select Case Me._GetNowForm()
            Case EditMode.GateTipEdit
                Dim gate As GradientShape = CType(Me.IconLayer.CurrentItem.Focus, GradientShape)
                Dim saveScreenPointAtLeftClicked As Point = Me.IconLayer.ScreenToItem(e.X, e.Y, gate.EndPort)
                Me.UnRegistrarAddressFromGate(gate)
                Me.LinkAddressToGate(gate, gate.EndPort, saveScreenPointAtLeftClicked.X, saveScreenPointAtLeftClicked.Y)
                Me.CurrentPropertyPanel.PrepareLayout()
                Me.LinkGateTipPanel.ShootLinkChecked = False
                gate.EndPort.Pinned = Nothing
                Me.IconLayer.Invalidate()
            Case EditMode.Normal
                Dim saveScreenPointAtLeftClicked As Point = Me.IconLayer.ScreenToItem(e.X, e.Y)
                Me.ClickedX = saveScreenPointAtLeftClicked.X
                Me.ClickedY = saveScreenPointAtLeftClicked.Y
                ' Only with exactly one chip selected does a click focus the chip under it, and a
                ' PolygonNode there is not focused.
                Dim nowCount As Integer = Me.CopyAndPasteQueue.Count
                If nowCount = 1 Then
                    If Me.IconLayer.CurrentItem.HasNodeAt(saveScreenPointAtLeftClicked.X, saveScreenPointAtLeftClicked.Y) _
                                AndAlso Not TypeOf Me.IconLayer.CurrentItem.NodeAt(saveScreenPointAtLeftClicked.X, _
                                                saveScreenPointAtLeftClicked.Y) Is PolygonNode Then
                        Me.IconLayer.CurrentItem.Focus = Me.IconLayer.CurrentItem.NodeAt(saveScreenPointAtLeftClicked.X, saveScreenPointAtLeftClicked.Y)
                        Me.IconLayer.Invalidate()
                        Me.NowObjectChanged()
                    End If
                End If
            Case EditMode.HotKeyPlacement
                ' Pinned is Nothing over empty cells in this mode, because the hover passes
                ' useNoChip, so only a cell holding a chip is accepted.
                If Me.IconLayer.CurrentItem.Pinned IsNot Nothing Then
                    With Me.HotKeyPanel
                        ' The start position is stored as a cell of the shown layer, placement
                        ' mode ends, and the panel is refreshed.
                        .CurrentEntry.Location = Me.IconLayer.ScreenToItem(e.X, e.Y)
                        .PrepareLayout()
                        .IsStartPositionSelectMode = False

                        ' マウスカーソルを初期表示位置のチェックボックスへ戻す
                        System.Windows.Forms.Cursor.Position = .StartPositionCheckBox.Parent.PointToScreen(New Point(CInt(.StartPositionCheckBox.Location.X + .StartPositionCheckBox.Width / 2), CInt(.StartPositionCheckBox.Location.Y + .StartPositionCheckBox.Height / 2)))
                    End With
                Else
                    MessageBox.Show("チップのある箇所を選んでください。", "初期表示位置の選択", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Case EditMode.TextTipPlacement
                ' As with hotkeys, only a chip cell is accepted; the text chip is bound to the
                ' chip at the click cell, the mode ends and the SelectionZoom effect plays.
                If Me.IconLayer.CurrentItem.Pinned IsNot Nothing Then
                    Dim p As Point = Me.IconLayer.ScreenToItem(e.X, e.Y)
                    Me.TextTipPanel.BindRelation(Me.IconLayer.CurrentItem.NodeAt(p.X, p.Y))
                    Me.TextTipPanel.RelationSelected = False
                    Me.TextTipPanel.PrepareLayout()
                    Me.StartEffect(DisplaySettings.ZoomLevel.SelectionZoom)
                Else
                    MessageBox.Show("チップのある箇所を選んでください。", "初期表示位置の選択", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
        End Select
    End Sub
    ''' <summary>右クリック動作</summary>
    Private Sub _RightClickOperation(ByVal e As MouseEventArgs)
        Select Case Me._GetNowForm()
            ' Right clicks are ignored in every placement mode.
            Case EditMode.GateTipEdit, EditMode.HotKeyPlacement, EditMode.TextTipPlacement
                Return
            Case EditMode.Normal
                Dim objectLocation As Point = Me.IconLayer.ScreenToItem(e.X, e.Y)
                Me.ClickedX = objectLocation.X
                Me.ClickedY = objectLocation.Y
                ' A chip other than a PolygonNode is focused, selected alone when its IsVisible is
                ' False, and the chip menu is shown with items enabled by selection count and chip
                ' type.
                If Me.IconLayer.CurrentItem.HasNodeAt(objectLocation.X, _
                                                      objectLocation.Y) AndAlso _
                    Not TypeOf Me.IconLayer.CurrentItem.NodeAt(objectLocation.X, _
                                                               objectLocation.Y) Is PolygonNode Then
                    Me.IconLayer.CurrentItem.Focus = Me.IconLayer.CurrentItem.NodeAt(objectLocation.X, objectLocation.Y)
                    If Not Me.IconLayer.CurrentItem.Focus.IsVisible Then
                        Me.CopyAndPasteQueue.SelectInRectangle(Me.IconLayer.CurrentItem, objectLocation, objectLocation)
                    End If
                    Me.IconLayer.Invalidate()
                    Me.NowObjectChanged()
                    ' Send to back acts on the first selected element, so it is offered only when
                    ' exactly one chip is selected.
                    If Me.CopyAndPasteQueue.Count = 1 Then
                        Me.SendToBackMenuItem.Enabled = True
                    Else
                        Me.SendToBackMenuItem.Enabled = False
                    End If

                    ' The open location command casts Focus to IconItem, so it is enabled only for
                    ' that type.
                    If TypeOf Me.IconLayer.CurrentItem.Focus Is IconItem Then
                        Me.OpenInExplorerMenuItem.Enabled = True
                    Else
                        Me.OpenInExplorerMenuItem.Enabled = False
                    End If

                    If Me.CopyAndPasteQueue.Count > 0 Then
                        Me.CopyMenuItem.Enabled = True
                        Me.CutMenuItem.Enabled = True
                    Else
                        Me.CopyMenuItem.Enabled = False
                        Me.CutMenuItem.Enabled = False
                    End If

                    Me.RightClickMenu.Show(System.Windows.Forms.Cursor.Position)
                ElseIf Me.IconLayer.CurrentItem.HasNodeAt(objectLocation.X, objectLocation.Y) = False OrElse TypeOf Me.IconLayer.CurrentItem.NodeAt(objectLocation.X, objectLocation.Y) Is PolygonNode Then
                    Select Case Me.CopyAndPasteQueue.Count
                        Case 0
                            Me.IconLayer.CurrentItem.Focus = Nothing
                            Me.NowObjectChanged()

                            ' Paste is offered only while a cut or copy is pending.
                            If Me.SauseClipboard IsNot Nothing Then
                                Me.PasteMenuItem.Enabled = True
                            Else
                                Me.PasteMenuItem.Enabled = False
                            End If

                            Me.LeftClickMenu.Show(System.Windows.Forms.Cursor.Position)
                    End Select
                End If
        End Select
    End Sub
#End Region

#Region "Property Operation -- Property操作"
    ''' <summary>ファイルチップを作成</summary>
    Private Overloads Sub CreateFileTip(ByVal FilePath As String, ByVal x As Integer, ByVal y As Integer)
        ' This overload takes copy or move from App.TextChipDefaultCreate.
        Call Me.CreateFileTip(FilePath, x, y, App.TextChipDefaultCreate)
    End Sub
    Private Overloads Sub CreateFileTip(ByVal FilePath As String, ByVal x As Integer, ByVal y As Integer, ByVal IsCopy As Boolean)
        ' チップを作る
        Dim ResultFileTip As IconItem = GraphicsUtil.CreateNode(Me.IconLayer.CurrentItem, FilePath, x, y, IsCopy, App)

        Me.RaiseEffectFinished()

        ' 画面を更新
        Me.IconLayer.RefreshView()

        Me.StartEffect(DisplaySettings.ZoomLevel.IconPulse)
        ResultFileTip = Nothing
    End Sub

    ''' <summary>
    ''' Panel edits only need a repaint of the layer window.
    ''' </summary>
    Private Sub On_TextTipPanel_Changed() Handles TextTipPanel.Changed
        Me.IconLayer.Invalidate()
    End Sub
    Private Sub On_IconTipPanel_Changed() Handles IconTipPanel.Changed
        Me.IconLayer.Invalidate()
    End Sub
    Private Sub On_LinkGateTipPanel_Changed() Handles LinkGateTipPanel.Changed
        Me.IconLayer.Invalidate()
    End Sub
    ''' <summary>ゲートのリンク先レイヤーが選ばれた時</summary>
    Private Sub On_LinkGateTipPanel_LinkTipSelected(ByVal targetLayer As NodeGraph) Handles LinkGateTipPanel.LinkTipSelected
        ' Relinking is deferred: the target is stored and the Idle effect starts, and
        ' OnEffectCompleted does the relink when that effect finishes.
        Me.LinkTargetLayer = targetLayer
        Me.StartEffect(DisplaySettings.ZoomLevel.Idle)
    End Sub

    ''' <summary>ゲートのリンク先に置かれたマーカーを外す</summary>
    Private Sub UnRegistrarAddressFromGate(ByVal gate As GradientShape)
        ' Without a target there is nothing to undo. At the gate's offset cell a marker is removed
        ' entirely, while a real chip there only loses its Parent link and stays.
        If gate.EndPort Is Nothing Then Return
        Dim target As DiagramElement = gate.EndPort.NodeAt(gate.OffsetX, gate.OffsetY)
        If TypeOf target Is PolygonNode Then
            target.Parent = Nothing
            gate.EndPort.RemoveNodeAt(gate.OffsetX, gate.OffsetY)
        Else
            target.Parent = Nothing
        End If
    End Sub
    ''' <summary>ゲートをリンク先レイヤーの指定位置に接続する</summary>
    Private Overloads Sub LinkAddressToGate(ByVal gate As GradientShape, ByVal layer As NodeGraph)
        ' The target cell defaults to the gate's own cell, so a gate at (5,2) gets its marker at
        ' (5,2) in the target layer.
        Me.LinkAddressToGate(gate, layer, gate.Column, gate.Row)
    End Sub
    Private Overloads Sub LinkAddressToGate(ByVal gate As GradientShape, ByVal layer As NodeGraph, ByVal x As Integer, ByVal y As Integer)
        ' When the target cell already holds a chip, no marker is placed, but the offsets still
        ' record the cell, so unlinking later clears that chip's Parent.
        gate.EndPort = layer
        If gate.EndPort.HasNodeAt(x, y) Then
            ' 既にチップがある位置にはマーカーを置かない
        Else
            ' The marker copies the gate's Figure and uses its OutlineColor as fill, and its
            ' Parent points back at the gate, which is how deletion and unlinking find the gate
            ' from the marker.
            Dim marker As PolygonNode = New PolygonNode()
            gate.EndPort.PlaceNode(marker, x, y)
            marker.Parent = gate
            marker.Figure = gate.Figure
            marker.FillColor = gate.OutlineColor
        End If
        gate.OffsetX = x
        gate.OffsetY = y
    End Sub
    ''' <summary>ゲートのリンク先選択モードを切り替えた時</summary>
    Private Sub On_LinkGateTipPanel_ShootLinkChanged(ByVal isChecked As Boolean, ByVal targetLayer As NodeGraph) Handles LinkGateTipPanel.ShootLinkChanged
        ' Checking disables the layer tree, shows the target layer as an overlay at the current
        ' scale and clears the hover pin; unchecking re-enables the tree, clears the target's pin,
        ' points the overlay back at the shown layer and plays the hide effect.
        Select Case isChecked
            Case False
                Me.LayersControl.Enabled = True
                targetLayer.Pinned = Nothing
                Me.IconLayer.CustomPatternItem = Me.IconLayer.CurrentItem
                Me.StartEffect(DisplaySettings.ZoomLevel.PatternHide)
            Case True
                Me.LayersControl.Enabled = False
                Me.IconLayer.UseCustomPattern = True
                Me.IconLayer.CustomPatternItem = targetLayer
                Me.IconLayer.CustomPatternScale = Me.IconLayer.CurrentItem.Scale
                Me.IconLayer.CurrentItem.Pinned = Nothing
                Me.StartEffect(DisplaySettings.ZoomLevel.PatternShow)
        End Select
        Me.IconLayer.Invalidate()
    End Sub
    Private Sub On_LayersControl_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles LayersControl.Enter
        ' Entering the layer tree shows the hotkey panel for the tree's selected node.
        Me.NowObjectChanged(True)
    End Sub
    ''' <summary>レイヤー一覧で項目が選ばれた時、表示するレイヤーを切り替える</summary>
    Private Sub On_LayersControl_NodeSelected(ByVal selectedLayer As NodeGraph) Handles LayersControl.NodeSelected
        ' The old layer's selection, pin and focus are cleared, and its offsets and scale are
        ' copied onto the new layer so switching layers keeps the same view.
        Me.CopyAndPasteQueue.ClearSelection()
        Me.IconLayer.CurrentItem.Pinned = Nothing
        Me.IconLayer.CurrentItem.Focus = Nothing
        selectedLayer.OffsetX = Me.IconLayer.CurrentItem.OffsetX
        selectedLayer.OffsetY = Me.IconLayer.CurrentItem.OffsetY
        selectedLayer.Scale = Me.IconLayer.CurrentItem.Scale
        Me.IconLayer.CurrentItem = selectedLayer
        Me.IconLayer.Invalidate()
        ' IsIconActive follows the selected node's entry only when the node has one; otherwise it
        ' keeps its value.
        If Me.LayersControl.NodeEntries.ContainsKey(Me.LayersControl.SelectedNode) Then
            Me.IsIconActive = Me.LayersControl.NodeEntries(Me.LayersControl.SelectedNode).IsDoubled
        End If
        Me.NowObjectChanged(True)
    End Sub

    ''' <summary>選択中のチップに合わせて表示するプロパティパネルを切り替える</summary>
    Private Overloads Sub NowObjectChanged()
        Me.NowObjectChanged(False)
    End Sub
    Private Overloads Sub NowObjectChanged(ByVal selectHotKey As Boolean)
        ' Six slots, indices 0 to 5, one per property panel; only the chosen one ends up visible.
        Dim panels(5) As ItemSelectorControl
        ' Panels are left as they are while suppressed or outside Normal mode, so a placement mode
        ' keeps its panel.
        If Me.SuppressPanelUpdate Then Return
        If Me._GetNowForm() <> EditMode.Normal Then Return
        panels(0) = Me.LinkGateTipPanel
        panels(1) = Me.BlankPanel
        panels(2) = Me.DragDropPanel
        panels(3) = Me.TextTipPanel
        panels(4) = Me.IconTipPanel
        panels(5) = Me.HotKeyPanel

        ' Select Case True takes the first true case: a hotkey request with a selected tree node,
        ' then no focus (DragDropPanel during a drag, else BlankPanel), then gate, text and icon
        ' focus. A focus matching none of these leaves CurrentPropertyPanel unchanged.
        Select Case True
            Case selectHotKey AndAlso Me.LayersControl.SelectedNode IsNot Nothing
                Me.CurrentPropertyPanel = Me.HotKeyPanel
                If Me.LayersControl.NodeEntries.ContainsKey(Me.LayersControl.SelectedNode) Then
                    Me.HotKeyPanel.CurrentEntry = Me.LayersControl.NodeEntries(Me.LayersControl.SelectedNode)
                Else
                    Me.HotKeyPanel.CurrentEntry = Nothing
                End If
            Case Me.IconLayer.CurrentItem.Focus Is Nothing
                If Me.IsDragAndDroppedLinkGate Then
                    Me.CurrentPropertyPanel = Me.DragDropPanel
                Else
                    Me.CurrentPropertyPanel = Me.BlankPanel
                End If
            Case TypeOf Me.IconLayer.CurrentItem.Focus Is GradientShape
                Me.CurrentPropertyPanel = Me.LinkGateTipPanel
            Case TypeOf Me.IconLayer.CurrentItem.Focus Is TextOverlay
                Me.CurrentPropertyPanel = Me.TextTipPanel
            Case TypeOf Me.IconLayer.CurrentItem.Focus Is IconItem
                Me.CurrentPropertyPanel = Me.IconTipPanel
        End Select

        ' Every other panel is hidden, so at most one panel shows.
        For Each panel As ItemSelectorControl In panels
            If panel IsNot Nothing Then
                panel.Visible = panel Is Me.CurrentPropertyPanel
            End If
        Next

        If Me.CurrentPropertyPanel Is Nothing Then Return
        ' The panel receives the shown layer and the document's layers before it lays itself out.
        Me.CurrentPropertyPanel.CurrentItem = Me.IconLayer.CurrentItem
        Me.CurrentPropertyPanel.ItemsByName = Me.LayerSetDocument.Layers
        Me.CurrentPropertyPanel.PrepareLayout()
    End Sub

    ''' <summary>レイヤー画面が閉じられようとした時</summary>
    Public Sub OnCanvasClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles IconLayer.Closing
        ' Closing the layer window takes the same hide-and-save path, so closing either window
        ' hides both.
        Me._HideInsteadClosing(sender, e)
    End Sub

    ''' <summary>画面効果が終わった時</summary>
    Protected Overrides Sub OnEffectCompleted(ByVal e As DisplaySettings.ZoomLevel)
        ' Idle finishes a link chosen in the gate panel, FocusShortcut syncs the scroll bars to
        ' the pan the effect set, and ZoomIn moves the tree selection to the layer now shown.
        Select Case e
            Case DisplaySettings.ZoomLevel.Idle
                ' The gate is read from the gate panel's layer, and the old marker is removed
                ' before linking at the gate's own cell in LinkTargetLayer.
                Dim gate As GradientShape = CType(Me.LinkGateTipPanel.CurrentItem.Focus, GradientShape)
                Me.UnRegistrarAddressFromGate(gate)
                Me.LinkAddressToGate(CType(Me.LinkGateTipPanel.CurrentItem.Focus, GradientShape), Me.LinkTargetLayer)
                Me.CurrentPropertyPanel.PrepareLayout()
                ' The tree is rebuilt with panel switching suppressed, focus is restored on the
                ' gate in both the panel's layer and the shown layer, and only then is switching
                ' allowed again, before FadeReset plays.
                Me.SuppressPanelUpdate = True
                Me.LayersControl.RebuildTree()
                Me.LinkGateTipPanel.CurrentItem.Focus = gate
                Me.IconLayer.CurrentItem.Focus = gate
                Me.IconLayer.Invalidate()
                Me.SuppressPanelUpdate = False
                Me.StartEffect(DisplaySettings.ZoomLevel.FadeReset)
            Case DisplaySettings.ZoomLevel.FocusShortcut
                Me.HorizontalScrollBar.Value = CInt(Me.IconLayer.PanX)
                Me.VerticalScrollBar.Value = CInt(Me.IconLayer.PanY)
            Case DisplaySettings.ZoomLevel.ZoomIn
                Me.LayersControl.SelectedItem = Me.IconLayer.CurrentItem
        End Select
    End Sub

    ''' <summary>ゲートチップの追加</summary>
    Private Sub _AddGatePullDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GateTipMenuItem.Click
        ' A new gate takes its colour and figure from App and starts unlinked.
        Dim newGate As GradientShape = New GradientShape()
        newGate.OutlineColor = App.GateChipDefaultColor
        newGate.Figure = App.GateChipDefaultFigure
        newGate.EndPort = Nothing

        ' An occupied cell is replaced: the new gate takes over the old chip's Parent before the
        ' old chip is removed.
        If Me.IconLayer.CurrentItem.HasNodeAt(Me.ClickedX, Me.ClickedY) Then
            newGate.Parent = Me.IconLayer.CurrentItem.NodeAt(Me.ClickedX, Me.ClickedY).Parent
            Me.IconLayer.CurrentItem.RemoveNodeAt(Me.ClickedX, Me.ClickedY)
        End If

        ' The new gate is placed and focused, and the panels switch to the gate panel.
        Me.IconLayer.CurrentItem.PlaceNode(newGate, Me.ClickedX, Me.ClickedY)
        Me.IconLayer.CurrentItem.Focus = newGate

        Me.NowObjectChanged()
        Me.IconLayer.Invalidate()
    End Sub
    ''' <summary>テキストチップの追加</summary>
    Private Sub _AddTextPullDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextTipMenuItem.Click
        ' Font, colours and alignment come from App, with a placeholder text to edit.
        Dim newTextTip As TextOverlay = New TextOverlay()
        newTextTip.TextFont = App.TextChipDefaultFont
        newTextTip.TextColor = App.TextChipDefaultForeColor
        newTextTip.OutlineColor = App.TextChipDefaultBackColor
        newTextTip.Alignment = App.TextChipDefaultCreateAlign

        newTextTip.Content = "テキストを入力してください"

        ' As with gates, a chip already in the clicked cell is replaced and its Parent carried
        ' over.
        If Me.IconLayer.CurrentItem.HasNodeAt(Me.ClickedX, Me.ClickedY) Then
            newTextTip.Parent = Me.IconLayer.CurrentItem.NodeAt(Me.ClickedX, Me.ClickedY).Parent
            Me.IconLayer.CurrentItem.RemoveNodeAt(Me.ClickedX, Me.ClickedY)
        End If
        Me.IconLayer.CurrentItem.PlaceNode(newTextTip, Me.ClickedX, Me.ClickedY)
        Me.IconLayer.CurrentItem.Focus = newTextTip

        Me.IconLayer.RefreshView()

        Me.NowObjectChanged()
        Me.IconLayer.Invalidate()
    End Sub
    ''' <summary>ファイルチップの追加</summary>
    Private Sub _AddFilePullDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileTipMenuItem.Click
        ' The new file chip has no path yet, so it gets a placeholder display name and is focused
        ' so the icon panel opens for it.
        Dim newFileTip As IconItem = New IconItem()

        ' An existing chip in the cell is replaced the same way as for gates and text.
        If Me.IconLayer.CurrentItem.HasNodeAt(Me.ClickedX, Me.ClickedY) Then
            newFileTip.Parent = Me.IconLayer.CurrentItem.NodeAt(Me.ClickedX, Me.ClickedY).Parent
            Me.IconLayer.CurrentItem.RemoveNodeAt(Me.ClickedX, Me.ClickedY)
        End If
        Me.IconLayer.CurrentItem.PlaceNode(newFileTip, Me.ClickedX, Me.ClickedY)
        newFileTip.MarkDeleted()
        Me.IconLayer.CurrentItem.Focus = newFileTip
        Me.IconLayer.RefreshView()

        newFileTip.DisplayName = "ファイル名が指定されていません"
        Me.NowObjectChanged()
        Me.IconLayer.Invalidate()
    End Sub
    ''' <summary>レイヤーセットを保存する</summary>
    Private Sub _SaveLayerSet(ByVal sender As Object, ByVal e As EventArgs) Handles SaveLayerSetMenuItem.Click
        ' Saves to the current path as it stands; unlike closing, it does not ask for a path when
        ' none is set.
        Me.LayerSetDocument.SaveFile(App.LayerSetFile)
    End Sub
#End Region

#Region "Delete -- チップの削除"
    ''' <summary>選択中のチップを削除する</summary>
    Private Sub _DeleteChips(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteChipMenuItem.Click
        ' The confirmation defaults to Cancel. Once any chip's deletion has asked about its linked
        ' text chip, askUser turns False for the rest: later chips reuse that answer and their
        ' hotkey warnings are skipped. With three labelled icon chips and Yes to the first, the
        ' other two labels go without asking.
        Dim asked As Boolean = False
        If MessageBox.Show(Me.CopyAndPasteQueue.Count & "個のチップを削除します。" & vbNewLine & "よろしいですか？", "チップ削除の確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
            Return
        End If

        Dim deleteLabel As Boolean
        For Each chip As DiagramElement In Me.CopyAndPasteQueue
            ' A chip whose cell is already empty is skipped, for example a text chip removed
            ' together with its icon.
            If Me.IconLayer.CurrentItem.HasNodeAt(chip.Column, chip.Row) Then
                asked = asked Or Me.DeleteObject(Me.IconLayer.CurrentItem, chip, Not asked, deleteLabel)
            End If
        Next
        ' The deleted chips leave the selection, so later moves, copies and menus do not act on them.
        Me.CopyAndPasteQueue.ClearSelection()
        Me.IconLayer.Invalidate()
    End Sub
    ''' <summary>チップの種類に合わせて削除する。関連チップの削除を尋ねたらTrueを返す</summary>
    Private Function DeleteObject(ByVal layer As NodeGraph, ByVal chip As DiagramElement, ByVal askUser As Boolean, ByRef deleteLabel As Boolean) As Boolean
        Dim result As Boolean = False
        ' When the chip is a hotkey's start position and asking is allowed, the chip is kept
        ' unless the user answers OK.
        Dim hotKey As ShortcutLabel = Me.FindHotKeyOf(layer, chip)
        If hotKey IsNot Nothing Then
            If askUser AndAlso MessageBox.Show("このチップは HotKey""" & hotKey.DisplayText & """の初期表示位置に設定されています。削除する場合には初期表示位置を再設定することを推奨します。" & vbNewLine & "削除しますか？", "削除確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.OK Then
                Return False
            End If
        End If

        ' Dispatch is by type, first match wins, and only icon deletions can report that the user
        ' was asked.
        Select Case True
            Case TypeOf chip Is IconItem
                result = Me.DeleteIconChip(layer, CType(chip, IconItem), askUser, deleteLabel)
            Case TypeOf chip Is TextOverlay
                Me.DeleteTextChip(layer, CType(chip, TextOverlay))
            Case TypeOf chip Is GradientShape
                Me.DeleteGateChip(layer, CType(chip, GradientShape))
            Case TypeOf chip Is PolygonNode
                Me.DeleteMarkerChip(layer, chip)
        End Select
        Return result
    End Function
    Private Function DeleteIconChip(ByVal layer As NodeGraph, ByVal chip As IconItem, ByVal askUser As Boolean, ByRef deleteLabel As Boolean) As Boolean
        Dim asked As Boolean = False
        ' The linked text chip's link back is cleared. With asking allowed the user decides and
        ' the answer is kept in deleteLabel; otherwise the earlier answer is reused, provided the
        ' label is still on the layer.
        If chip.Label IsNot Nothing Then
            chip.Label.Label = Nothing
            If askUser Then
                If MessageBox.Show("関連付けられたテキストチップも削除しますか？", "削除確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                    deleteLabel = True
                    Me.DeleteTextChip(layer, CType(chip.Label, TextOverlay))
                Else
                    deleteLabel = False
                End If
                asked = True
            ElseIf deleteLabel AndAlso layer.HasNodeAt(chip.Label.Column, chip.Label.Row) Then
                Me.DeleteTextChip(layer, CType(chip.Label, TextOverlay))
                chip.Label = Nothing
            End If
        End If
        ' Whatever element refers to this chip through Parent loses its EndPort, then the chip is
        ' removed from the layer and disposed.
        If DirectCast(chip, DiagramElement).Parent IsNot Nothing Then
            DirectCast(chip, DiagramElement).Parent.EndPort = Nothing
        End If
        layer.RemoveNodeAt(chip.Column, chip.Row)
        chip.Dispose()
        Return asked
    End Function
    ''' <summary>
    ''' A text chip clears its partner's link back and its Parent's EndPort before removal; it is
    ''' not disposed here.
    ''' </summary>
    Private Sub DeleteTextChip(ByVal layer As NodeGraph, ByVal chip As TextOverlay)
        If chip.Label IsNot Nothing Then
            chip.Label.Label = Nothing
        End If
        If chip.Parent IsNot Nothing Then
            chip.Parent.EndPort = Nothing
        End If
        layer.RemoveNodeAt(chip.Column, chip.Row)
    End Sub
    ''' <summary>
    ''' A linked gate removes its marker from the target layer, or only unlinks a real chip standing
    ''' at that cell, then detaches its own Parent and is removed and disposed.
    ''' </summary>
    Private Sub DeleteGateChip(ByVal layer As NodeGraph, ByVal chip As GradientShape)
        If chip.EndPort IsNot Nothing Then
            If TypeOf chip.EndPort.NodeAt(chip.OffsetX, chip.OffsetY) Is PolygonNode Then
                chip.EndPort.RemoveNodeAt(chip.OffsetX, chip.OffsetY)
            Else
                chip.EndPort.NodeAt(chip.OffsetX, chip.OffsetY).Parent = Nothing
            End If
        End If
        If chip.Parent IsNot Nothing Then
            chip.Parent.EndPort = Nothing
        End If
        layer.RemoveNodeAt(chip.Column, chip.Row)
        chip.Dispose()
    End Sub
    ''' <summary>
    ''' A marker detaches the gate it belongs to and is removed.
    ''' </summary>
    Private Sub DeleteMarkerChip(ByVal layer As NodeGraph, ByVal chip As DiagramElement)
        If chip.Parent IsNot Nothing Then
            chip.Parent.EndPort = Nothing
        End If
        layer.RemoveNodeAt(chip.Column, chip.Row)
    End Sub
    ''' <summary>チップを初期表示位置にしているHotKeyを探す</summary>
    Private Function FindHotKeyOf(ByVal layer As NodeGraph, ByVal chip As DiagramElement) As ShortcutLabel
        ' A linear scan that returns the first hotkey on the same layer whose start cell equals
        ' the chip's cell, or Nothing.
        For Each hotKey As ShortcutLabel In Me.LayerSetDocument.Hotkeys.Values
            If hotKey.LayerKey = layer.LayerKey Then
                If hotKey.Location.X = chip.Column AndAlso hotKey.Location.Y = chip.Row Then
                    Return hotKey
                End If
            End If
        Next
        Return Nothing
    End Function
#End Region

#Region "Layer Operation -- レイヤーの操作"
    ''' <summary>レイヤーを追加する</summary>
    Private Sub _AddLayer(ByVal sender As Object, ByVal e As EventArgs) Handles AddLayerMenuItem.Click
        ' The caption is the key in Layers, built from local time to the second with a 24-hour
        ' hour field. For example, 14:05:09 ends in "140509". Two layers added within the same
        ' second get the same caption.
        Dim newLayerGuid As String = Now.ToString("yyyyMMddHHmmss")
        ' The layer is built before the name is asked, but is added to Layers only when a name is
        ' given.
        Dim newLayer As NodeGraph = New NodeGraph()
        newLayer.LayerKey = newLayerGuid

        ' 入力欄をレイヤー一覧の下に表示する
        Dim Point1 As Point = Me.LayersControl.Parent.PointToScreen(New Point(Me.LayersControl.Left, Me.LayersControl.Bottom))

        With newLayer
            ' The default name counts the existing scene nodes, so with 3 it offers "Layer 3".
            ' InputBox returns an empty string on Cancel, so cancelling or clearing the name adds
            ' nothing.
            .Title = InputBox("Layer " & Me.SceneNodes.Count, "新規ﾚｲﾔｰの追加", "Layer " & Me.SceneNodes.Count, Point1.X, Point1.Y)
            If .Title = "" Then Exit Sub

            ' The new layer is added under its time-based key, then the tree is rebuilt, the layer
            ' selected and the tree focused.
            Me.LayerSetDocument.Layers.Add(newLayerGuid, newLayer)
            Me.LayersControl.RebuildTree()
            Me.LayersControl.SelectedItem = newLayer
            Me.LayersControl.Focus()
        End With
    End Sub

    ''' <summary>選択中のレイヤーを削除する</summary>
    Private Sub _RemoveLayer(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteLayerMenuItem.Click
        ' The confirmation defaults to Cancel.
        If MessageBox.Show("レイヤー """ & Me.LayersControl.SelectedItem.Title & """ を削除します。" & vbNewLine & _
                                "よろしいですか？", "レイヤーの削除確認", _
                                MessageBoxButtons.OKCancel, _
                                MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.OK Then Exit Sub

        ' Keys are copied to an array first because the deletions below remove nodes from the same
        ' layer being enumerated.
        Dim copyOfKey(Me.LayersControl.SelectedItem.Count - 1) As String
        Dim i As Integer = 0
        For Each objAddress As String In Me.LayersControl.SelectedItem.Keys
            copyOfKey(i) = objAddress
            i += 1
        Next

        Dim objAddressSplitted() As String
        For Each objAddress1 As String In copyOfKey
            ' Keys have the form "x,y", so "12,7" becomes cell (12,7); cells emptied earlier in
            ' the loop are skipped.
            objAddressSplitted = objAddress1.Split(","c)
            If Me.LayersControl.SelectedItem.HasNodeAt(CInt(objAddressSplitted(0)), CInt(objAddressSplitted(1))) Then

                ' askUser is False, so every chip on the layer goes without any dialog.
                Me.DeleteObject(Me.LayersControl.SelectedItem, Me.LayersControl.SelectedItem.NodeAt(CInt(objAddressSplitted(0)), CInt(objAddressSplitted(1))), False, False)

            End If
        Next

        ' The loop stops right after a removal, so at most one hotkey is removed per call and
        ' enumeration does not continue over a changed collection.
        For Each hotKey As ShortcutLabel In Me.LayerSetDocument.Hotkeys.Values
            If hotKey.LayerKey = Me.LayersControl.SelectedItem.LayerKey Then
                Me.LayerSetDocument.Hotkeys.Remove(hotKey.Trigger)

                Exit For
            End If
        Next
        ' The layer is removed by its key and the tree rebuilt.
        Me.LayerSetDocument.Layers.Remove(Me.LayersControl.SelectedItem.LayerKey)
        Me.LayersControl.RebuildTree()
    End Sub

    Private Sub On_HotKeyPanel_Changed() Handles HotKeyPanel.Changed
        ' The tree is rebuilt and the panel's layer and entry reselected, so the panel stays on
        ' the edited entry.
        Me.LayersControl.RebuildTree()
        Me.LayersControl.SelectItem(Me.HotKeyPanel.CurrentItem, Me.HotKeyPanel.CurrentEntry)
    End Sub
    ''' <summary>HotKeyの初期表示位置を表示する</summary>
    Private Sub On_HotKeyPanel_ViewStartPositionRequested() Handles HotKeyPanel.ViewStartPositionRequested
        ' The view anchor is set before the effect starts; when FocusShortcut completes, the
        ' scroll bars are synced to the new pan.
        Me.ViewAnchor = Me.HotKeyPanel.CurrentEntry
        Me.StartEffect(DisplaySettings.ZoomLevel.FocusShortcut)
    End Sub
    ''' <summary>HotKeyのキーが変更された時、登録し直す</summary>
    Private Sub On_HotKeyPanel_TriggerChanged(ByVal newKey As AppSettings.ShapeKind) Handles HotKeyPanel.TriggerChanged
        Dim newHotKey As ShortcutLabel
        Dim layer As NodeGraph = Me.LayersControl.SelectedItem
        newHotKey = New ShortcutLabel()
        ' The old entry is removed before the new key is added. The new ShortcutLabel carries only
        ' Trigger and LayerKey, so an earlier start position is not carried over.
        If Me.HotKeyPanel.CurrentEntry IsNot Nothing AndAlso Me.LayerSetDocument.Hotkeys.ContainsKey(Me.HotKeyPanel.CurrentEntry.Trigger) Then
            Me.LayerSetDocument.Hotkeys.Remove(Me.HotKeyPanel.CurrentEntry.Trigger)
        End If
        ' The new entry is keyed by the new trigger, made current in the panel, and the tree is
        ' rebuilt with it selected.
        newHotKey.Trigger = newKey
        newHotKey.LayerKey = layer.LayerKey
        Me.LayerSetDocument.Hotkeys.Add(newKey, newHotKey)
        Me.HotKeyPanel.CurrentEntry = newHotKey
        Me.LayersControl.RebuildTree()
        Me.LayersControl.SelectItem(layer, newHotKey)
    End Sub
#End Region

#Region "コンテキストメニューの操作"
    ''' <summary>レイヤーセットを新規で作成</summary>
    Private Sub _NewLayerSet(ByVal sender As Object, ByVal e As EventArgs) Handles NewLayerSetMenuItem.Click
        If MessageBox.Show("現在の編集内容を破棄して、新規ﾚｲﾔｰｾｯﾄを開きます。" & vbNewLine & _
        "よろしいですか？", "新規ﾚｲﾔｰｾｯﾄ作成確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' LayerSetOpened is raised even when NewLayerSet returned early because its dialog was
        ' cancelled.
        Me.NewLayerSet()
        RaiseEvent LayerSetOpened()
    End Sub
    Private Sub NewLayerSet()
        Me.LayerSetSaveDialog.CheckFileExists = False
        Me.LayerSetSaveDialog.AddExtension = True
        Me.LayerSetSaveDialog.OverwritePrompt = True
        Me.LayerSetSaveDialog.DefaultExt = "lys"
        Me.LayerSetSaveDialog.Filter = "ﾚｲﾔｰｾｯﾄﾌｧｲﾙ(*.lys)|*.lys|All files (*.*)|*.*"
        Me.LayerSetSaveDialog.Title = "新規ﾚｲﾔｰｾｯﾄの保存先"
        ' Cancelling leaves the current layer set and path untouched.
        If Me.LayerSetSaveDialog.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then Exit Sub
        App.LayerSetFile = Me.LayerSetSaveDialog.FileName

        ' The layers are reset, the first layer is shown at the initial scale, and the window is
        ' realigned before the tree is rebuilt.
        Me.LayerSetDocument.ResetLayers()
        Me.IconLayer.CurrentItem = Me.LayerSetDocument.FirstLayer

        Me.IconLayer.CurrentItem.Scale = App.InitialZ

        Call Me._SetActive()

        Me.LayersControl.RebuildTree()
    End Sub

    ''' <summary>レイヤーセットを開く</summary>
    Private Sub _OpenLayerSet(ByVal sender As Object, ByVal e As EventArgs) Handles OpenLayerSetMenuItem.Click
        If MessageBox.Show("現在の編集内容を破棄して、既存のﾚｲﾔｰｾｯﾄを開きます。" & vbNewLine & _
            "よろしいですか？", "ﾚｲﾔｰｾｯﾄを開く前確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Me.LayerSetOpenDialog.CheckFileExists = True
        ' The dialog starts in the current file's folder only when that file exists.
        If File.Exists(App.LayerSetFile) Then
            Me.LayerSetOpenDialog.InitialDirectory = Path.GetDirectoryName(App.LayerSetFile)
        End If
        Me.LayerSetOpenDialog.Filter = "ﾚｲﾔｰｾｯﾄﾌｧｲﾙ(*.lys)|*.lys|All files (*.*)|*.*"
        Me.LayerSetOpenDialog.FileName = Path.GetFileName(App.LayerSetFile)
        If Me.LayerSetOpenDialog.ShowDialog(Me) = Windows.Forms.DialogResult.Cancel Then Exit Sub

        ' On a failed load the path is not changed, so later saves still go to the previous file.
        If Not Me.LayerSetDocument.LoadFile(Me.LayerSetOpenDialog.FileName) Then
            MessageBox.Show("読み込み中にエラーが発生しました。", "ﾚｲﾔｰｾｯﾄの読み込み", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        App.LayerSetFile = Me.LayerSetOpenDialog.FileName

        ' As for a new set, the first layer is shown at the initial scale, then the window is
        ' realigned and the tree rebuilt before listeners are told.
        Me.IconLayer.CurrentItem = Me.LayerSetDocument.FirstLayer
        Me.IconLayer.CurrentItem.Scale = App.InitialZ

        Call Me._SetActive()

        Me.LayersControl.RebuildTree()

        Me.RaiseEffectFinished()
        RaiseEvent LayerSetOpened()

    End Sub
    ''' <summary>チップに設定されたファイルの場所をエクスプローラーで開く</summary>
    Private Sub OpenConnectLocation(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenInExplorerMenuItem.Click
        ' The argument built by GraphicsUtil.GetExplorerArgument for the focused icon chip is
        ' passed to the system file browser; the menu item is enabled only for icon chips.
        System.Diagnostics.Process.Start("explorer.exe", GraphicsUtil.GetExplorerArgument(CType(Me.IconLayer.CurrentItem.Focus, IconItem)))
    End Sub

    ''' <summary>選択中のチップを切り取る</summary>
    Private Sub CutClick(ByVal sender As Object, ByVal e As EventArgs) Handles CutMenuItem.Click
        ' The selection is cloned at the moment of the command, so later selection changes do not
        ' alter what gets pasted.
        Me.PastingType = ClipboardAction.Cut
        Me.SauseClipboard = Me.CopyAndPasteQueue.Clone()
    End Sub
    ''' <summary>選択中のチップをコピーする</summary>
    Private Sub CopyClick(ByVal sender As Object, ByVal e As EventArgs) Handles CopyMenuItem.Click
        Me.PastingType = ClipboardAction.Copy
        Me.SauseClipboard = Me.CopyAndPasteQueue.Clone()
    End Sub

    Private Sub _Paste(ByVal sender As Object, ByVal e As EventArgs) Handles PasteMenuItem.Click
        Dim movedX, movedY As Integer
        ' Every element shifts by the click cell minus the clipboard's top-left. With top-left
        ' (2,3) and a click at (10,5), the shift is (8,2). If any destination holds a chip not in
        ' the clipboard the paste is refused and the clipboard kept; otherwise a cut is detached
        ' first, and the clipboard is emptied after the move so the same paste cannot repeat.
        Dim CopiedPoint As Point = Me.SauseClipboard.GetTopLeft()
        movedX = Me.ClickedX - CopiedPoint.X
        movedY = Me.ClickedY - CopiedPoint.Y

        If Me.SauseClipboard.HasUnselectedAt(Me.IconLayer.CurrentItem, movedX, movedY) Then
            MessageBox.Show("貼り付け場所に既にチップが存在しています。", "貼り付けエラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            If Me.PastingType = ClipboardAction.Cut Then
                Me.SauseClipboard.DetachFromOwner()
            End If
            Me.SauseClipboard.MoveElements(Me.IconLayer.CurrentItem, movedX, movedY, Me.PastingType)
            Me.SauseClipboard.ClearSelection()
            Me.SauseClipboard = Nothing

            Me.LayersControl.RebuildTree()
            Me.IconLayer.Invalidate()
        End If
    End Sub

    ''' <summary>全体設定のウィンドウを表示する</summary>
    Private Sub _AllSetting(ByVal sender As Object, ByVal e As EventArgs) Handles GlobalSettingsMenuItem.Click
        ' Any previous instance is disposed and a fresh one built, and the WithEvents field
        ' rewires its events to this form.
        If Me._generalForm IsNot Nothing Then Me._generalForm.Dispose()
        Me._generalForm = Nothing

        Me._generalForm = New SettingsForm()
        Me._generalForm.ExtraSettings = App
        Me._generalForm.LoadSettingsIntoControls()
        Me._generalForm.ShowModal(Me)
    End Sub
    ''' <summary>既定値の設定のウィンドウを表示する</summary>
    Private Sub _DefaultSetting(ByVal sender As Object, ByVal e As EventArgs) Handles DefaultSettingsMenuItem.Click
        ' The same dispose-and-recreate pattern as the general settings window.
        If Me.DefaultConfigPopup IsNot Nothing Then Me.DefaultConfigPopup.Dispose()
        Me.DefaultConfigPopup = Nothing

        Me.DefaultConfigPopup = New TipDefaultForm()
        Me.DefaultConfigPopup.Settings = App
        Me.DefaultConfigPopup.ShowFor(Me)
    End Sub
    ''' <summary>選択中のチップを最背面へ移動する</summary>
    Private Sub _SendToBack(ByVal sender As Object, ByVal e As EventArgs) Handles SendToBackMenuItem.Click
        ' Acts on the first selected element; the menu item is enabled only with exactly one
        ' selected.
        Me.IconLayer.CurrentItem.PromoteNode(Me.CopyAndPasteQueue(0))
        Me.IconLayer.Invalidate()
    End Sub

#End Region

    ''' <summary>全体設定の値が変わった時、画面の色などを反映する</summary>
    Private Sub On_ConfigSet() Handles _generalForm.ValueChanged
        ' The background colour goes to both the panel and the layer window, and the fog and grid
        ' settings are copied into shared IconLayerForm members before repainting.
        Me.BackgroundPanel.BackColor = App.BackgroundColor
        CType(Me.IconLayer, Form).BackColor = App.BackgroundColor
        Me.Refresh()

        IconLayerForm.FadeFactor = App.FogDensity
        IconLayerForm.ShowBackground = App.GridVisible

        Me.IconLayer.Invalidate()
    End Sub
    ''' <summary>すぐに反映する設定が変わった時</summary>
    Private Sub On_ConfigImmediateChanged() Handles _generalForm.ImmediateChange
        ' The layer window's layout is rebuilt, then both windows repaint.
        Me.IconLayer.RefreshLayout()
        Me.Invalidate()
        Me.IconLayer.Invalidate()
    End Sub
    ''' <summary>全体設定を閉じた時</summary>
    Private Sub On_ConfigClosed() Handles _generalForm.CloseRequested
        ' The backdrop is reloaded, then the same colour and display settings are applied as on a
        ' value change.
        Me.LoadBackdrop()
        Me.On_ConfigSet()
    End Sub

    ''' <summary>指定したチップのあるレイヤーを開いてチップを表示する</summary>
    Public Sub ShowChip(ByVal chip As DiagramElement)
        ' StartPort is the chip's layer: it is selected in the tree and shown, the chip is
        ' focused, and the view is panned to the chip's position.
        Me.LayersControl.SelectedItem = chip.StartPort
        Me.IconLayer.CurrentItem = chip.StartPort
        Me.IconLayer.CurrentItem.Focus = chip
        Dim position As Point = Me.IconLayer.CurrentItem.GetNodePosition(chip)
        Me.IconLayer.PanX = position.X
        Me.IconLayer.PanY = position.Y
        Me.IconLayer.Invalidate()
    End Sub

    ''' <summary>マウスホイールの入力を、カーソルが仮想画面上にある時だけ受け取る</summary>
    Public Sub OnGlobalMouseWheel(ByVal e As MouseCapture.MouseCaptureEventArgs)
        ' Wheel input is ignored while the form is hidden.
        If Not Me.Visible Then Return
        Dim panelLocation As Point = Me.BackgroundPanel.Parent.PointToScreen(Me.BackgroundPanel.Location)
        Dim panelBounds As Rectangle = New Rectangle(panelLocation.X, panelLocation.Y, Me.BackgroundPanel.Width, Me.BackgroundPanel.Height)
        Dim args As MouseEventArgs
        ' A 1x1 rectangle at the cursor intersects the panel's screen bounds exactly when the
        ' cursor is inside them; only then is the wheel passed on, with no button, no clicks, zero
        ' position and just the delta.
        If panelBounds.IntersectsWith(New Rectangle(System.Windows.Forms.Cursor.Position.X, System.Windows.Forms.Cursor.Position.Y, 1, 1)) Then
            args = New MouseEventArgs(MouseButtons.None, 0, 0, 0, e.Delta)
            MyBase.OnMouseWheel(args)
        End If
    End Sub
End Class
