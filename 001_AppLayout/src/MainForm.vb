' Runs a launcher form that draws an optional screen capture behind an icon layer, plays zoom
' effects through StartEffect, and turns keyboard, mouse and IconLayer events into navigation. The
' input handlers act on IconLayer.CurrentItem.Focus and Hover, and choose between opening a folder
' layer, launching an item, opening Explorer, showing a context menu or backing out. Folder layers
' are built by SetupFolders and cached in SceneNodes under their DirectoryPath. UpdateClipRegions
' saves the cursor position into SavedCursor, and CloseLauncher restores it. NodeHistory and
' IconLayer.ViewStateHistory decide what the backward actions do.
Option Strict On

Partial Public Class MainForm
    Inherits MainFormBase

    ''' <summary>
    ''' Backing field for CurrentState. Code elsewhere in this class that assigns
    ''' IconLayer.CurrentItem directly (the context menu and GotoConfig paths) does not update this
    ''' field, so the two can differ.
    ''' </summary>
    Private _currentState As NodeGraph
    ''' <summary>
    ''' Created once in the constructor and refilled by ContextMenuBuilder.BuildMenu on every
    ''' GoDynamicFolder call, so the same graph instance is reused as the context menu each time.
    ''' </summary>
    Private backgndFolder As NodeGraph

    Public Property CurrentState() As NodeGraph
        Get
            Return _currentState
        End Get
        Set(ByVal value As NodeGraph)
            _currentState = value
            ' Keeps the icon layer's displayed graph in step with the form's state; assigning
            ' Nothing passes Nothing to the layer as well.
            IconLayer.CurrentItem = _currentState
        End Set
    End Property

    Public Overrides Property EffectProgress As Double
        Get
            Return MyBase.EffectProgress
        End Get
        Set(ByVal value As Double)
            MyBase.EffectProgress = value
            ' Opacity follows the effect only when there is no screenshot and no picture file. For
            ' example, a progress of 0.5 gives Opacity 0.5 in that case; with either backdrop
            ' source the form stays at 1.0 throughout the effect.
            If Not App.UseScreenshot AndAlso App.PictureFileName = "" Then
                Opacity = value
            Else
                Opacity = 1.0
            End If
        End Set
    End Property

    Public Sub CloseLauncher()
        ' The BigToSmall effect always starts; the cursor is restored only when the setting allows it.
        StartEffect(DisplaySettings.ZoomLevel.BigToSmall)

        If Not App.MouseRestore Then Exit Sub
        Cursor.Position = SavedCursor
    End Sub

    Public Overrides Sub UpdateClipRegions()
        ' Order matters here: the base update runs first, then the cursor is saved, then the
        ' backdrop is captured before SmallToBig, Show() and Activate() bring the form up.
        MyBase.UpdateClipRegions()
        ' The position saved here is what CloseLauncher puts back.
        SavedCursor = Cursor.Position

        'BackImagePathが""のときにのみ、CaptureBackImageする
        If App.PictureFileName = "" Then
            ' The previous bitmap is disposed before it is replaced. When UseScreenshot is False,
            ' Backdrop is left as Nothing; when a picture file is set, Backdrop is not touched at
            ' all.
            If Backdrop IsNot Nothing Then
                Backdrop.Dispose()
                Backdrop = Nothing
            End If

            If App.UseScreenshot Then
                Backdrop = CaptureBackImage()
            End If
        End If

        StartEffect(DisplaySettings.ZoomLevel.SmallToBig)
        Show()
        Activate()
    End Sub

    Private Function CaptureBackImage() As Bitmap
        ' Copies the screen rectangle at the form's Left/Top with the form's Width/Height into a
        ' new bitmap. The caller owns the result, and UpdateClipRegions disposes it on its next
        ' run.
        Dim bmp As New Bitmap(Me.Width, Me.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)

        g.CopyFromScreen(New Point(Me.Left, Me.Top), New Point(0, 0), bmp.Size)
        g.Dispose()
        Return bmp
    End Function

    'ランチャーの外のイベントの受信ははここに

    Private Sub OnUpdateControllerClosing(ByVal sender As Object, ByVal e As EventArgs) Handles IconLayer.Refreshed
        ' Unlike the GotoConfig command, which sets QueuedLink before calling CloseLauncher, this
        ' path closes with no queued link.
        QueuedLink = Nothing
        CloseLauncher()
    End Sub

    ''' <summary>
    ''' Ignored while the form is hidden. A TextOverlay passes focus to its Label, so hovering a
    ''' caption focuses the labelled element, and an overlay without a label clears focus. Other
    ''' element types leave focus unchanged.
    ''' </summary>
    Private Sub OnItemMouseEnter(ByVal e As DiagramElement) Handles IconLayer.ItemChosen
        If Not Visible Then Exit Sub

        If TypeOf e Is TextOverlay Then
            If e.Label IsNot Nothing Then
                IconLayer.CurrentItem.Focus = e.Label
            Else
                IconLayer.CurrentItem.Focus = Nothing
            End If
        ElseIf TypeOf e Is IconItem OrElse TypeOf e Is GradientShape Then
            IconLayer.CurrentItem.Focus = e
        End If
    End Sub

    Private Sub OnItemMouseLeave() Handles IconLayer.TipsUpdated
        If Not Visible Then Exit Sub
        IconLayer.CurrentItem.Focus = Nothing
    End Sub

    Private Sub OnSubLauncherActivated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated

        BackColor = App.BackgroundColor

        ' When the layer already matches the form's bounds, only its layout is refreshed;
        ' otherwise it is moved and resized instead.
        If IconLayer.Location = Me.Location AndAlso IconLayer.Size = Me.Size Then
            IconLayer.RefreshLayout()
        Else
            IconLayer.Location = Me.Location
            IconLayer.Size = Me.Size
        End If

        ' On the first activation, the layer is shown as a window owned by this form, with
        ' IncludeHidden set.
        If Not IconLayer.Visible Then
            IconLayer.IncludeHidden = True
            IconLayer.Show(Me)
        End If

        ' Moving the cursor to AnchorPoint gives PanView its reference point for measuring mouse
        ' movement.
        Cursor.Position = AnchorPoint
    End Sub

    Public Overrides Sub OnEffectStarting()
        ' The current graph and pan offsets are saved into ViewAnchor before both windows are
        ' hidden and the base effect starts. SetupFolders also calls this method directly, to hide
        ' the launcher before showing its error message.
        ViewAnchor.Current = IconLayer.CurrentItem

        ViewAnchor.PanX = IconLayer.PanX
        ViewAnchor.PanY = IconLayer.PanY
        Me.Hide()
        IconLayer.Hide()
        MyBase.OnEffectStarting()
    End Sub

    Private Sub OnSubLauncherFormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        _pendingLink = Nothing
    End Sub

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        Initialize()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        backgndFolder = New NodeGraph

    End Sub

    Private Sub OnLauncherFormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles IconLayer.Closing
        ' Closing the icon layer plays the same shrink effect as CloseLauncher, but does not
        ' restore the cursor.
        StartEffect(DisplaySettings.ZoomLevel.BigToSmall)
    End Sub

    Private Sub OnLauncher_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles IconLayer.KeyPress, Me.KeyPress
        ' The keys map onto a 3×3 grid laid out like a numeric keypad, with letter aliases;
        ' ToUpper makes the letters case-insensitive. For example, "q" becomes "Q" and selects
        ' TopLeft.
        Select Case Char.ToUpper(e.KeyChar)
            Case "7"c, "Q"c
                SelectFolderStandardItem(GridPartitioner.GridCell.TopLeft)
            Case "8"c, "W"c
                SelectFolderStandardItem(GridPartitioner.GridCell.TopCenter)
            Case "9"c, "E"c
                SelectFolderStandardItem(GridPartitioner.GridCell.TopRight)

            Case "4"c, "A"c, "U"c
                SelectFolderStandardItem(GridPartitioner.GridCell.MiddleLeft)
            Case "5"c, "I"c, "S"c
                SelectFolderStandardItem(GridPartitioner.GridCell.MiddleCenter)
            Case "6"c, "D"c, "O"c
                SelectFolderStandardItem(GridPartitioner.GridCell.MiddleRight)

            Case "1"c, "J"c, "Z"c
                SelectFolderStandardItem(GridPartitioner.GridCell.BottomLeft)
            Case "2"c, "K"c, "X"c
                SelectFolderStandardItem(GridPartitioner.GridCell.BottomCenter)
            Case "3"c, "C"c, "L"c
                SelectFolderStandardItem(GridPartitioner.GridCell.BottomRight)

            Case "-"c
                OnLauncher_KeyPressMinus()
        End Select

        ' Code 8 is Backspace. It is checked separately from the Select above, and it zooms out
        ' only when NodeHistory has entries.
        Dim ascii As Integer = Asc(e.KeyChar)
        If ascii = 8 Then
            If NodeHistory.Count > 0 Then
                StartEffect(DisplaySettings.ZoomLevel.ZoomOut)
            End If
        End If
    End Sub

    Private Sub SelectFolderStandardItem(ByVal type As GridPartitioner.GridCell)
        ' A cell with 0 items does nothing. A cell with 1 item focuses it and launches it with
        ' fitToView True. A cell with more items pushes the current view state, narrows the
        ' viewport to that cell and plays FitView; the minus key pops this state back.
        Select Case IconLayer.ActiveViewState(type).Count

            Case 0

            Case 1
                IconLayer.CurrentItem.Focus = IconLayer.ActiveViewState(type)(0)
                StartLaunch(True)

            Case Else
                IconLayer.ViewStateHistory.Push(IconLayer.ActiveViewState)
                IconLayer.SetViewport(IconLayer.ActiveViewState.GetCellBounds(type))
                StartEffect(DisplaySettings.ZoomLevel.FitView)

        End Select
    End Sub

    Private Sub OnLauncher_KeyPressMinus()
        ' The cell zoom history goes back first, then the node history.
        If IconLayer.ViewStateHistory.Count > 0 Then
            IconLayer.ActiveViewState = IconLayer.ViewStateHistory.Pop
            StartEffect(DisplaySettings.ZoomLevel.FitView)

        ElseIf NodeHistory.Count > 0 Then
            StartEffect(DisplaySettings.ZoomLevel.ZoomOut)

        Else
            ' With both histories empty, FitView still plays, refitting the current view.
            StartEffect(DisplaySettings.ZoomLevel.FitView)

        End If

    End Sub

    Private Sub OnLauncher_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles IconLayer.MouseClick, Me.MouseClick
        If IconLayer.CurrentItem.Focus Is Nothing Then Exit Sub
        If Not TypeOf IconLayer.CurrentItem.Focus Is IconItem Then Exit Sub
        ' Which button opens Explorer depends on the kind of item: folders use
        ' LauncherTriggerFolderExplorer and files use LauncherTriggerFileExplorer. Only an
        ' IconItem focus qualifies.
        If (e.Button = App.LauncherTriggerFolderExplorer AndAlso CType(IconLayer.CurrentItem.Focus, IconItem).IsFolder) OrElse _
            (e.Button = App.LauncherTriggerFileExplorer AndAlso Not CType(IconLayer.CurrentItem.Focus, IconItem).IsFolder) Then
            ShowPropertyOfFocusedItem()
        End If
    End Sub

    Private Sub ShowPropertyOfFocusedItem()
        ' Menu items in コンテキストメニュー mode are not file system items, so no Explorer window is opened.
        If IconLayer.CurrentItem.Mode = NodeGraph.NodeMode.コンテキストメニュー Then
            Exit Sub
        End If

        If TypeOf IconLayer.CurrentItem.Focus Is IconItem Then
            Dim focusedItem As IconItem = CType(IconLayer.CurrentItem.Focus, IconItem)

            ' The shrink effect is started before Explorer is launched, so the launcher closes as
            ' the Explorer window opens.
            StartEffect(DisplaySettings.ZoomLevel.BigToSmall)

            System.Diagnostics.Process.Start("explorer.exe", GraphicsUtil.GetExplorerArgument(focusedItem))
        End If
    End Sub

    Private Sub StartLaunch()
        ' Used by the mouse path; False selects ZoomIn rather than ZoomInFit.
        StartLaunch(False)
    End Sub

    Private Function SetupFolders(ByVal file As IconItem) As Boolean
        ' A folder already laid out reuses its cached graph and takes its offsets from that
        ' graph's first node. Otherwise the folder is scanned and laid out. The method returns
        ' False when the directory is missing or no graph comes back.
        If SceneNodes.ContainsKey(file.DirectoryPath) Then
            file.EndPort = SceneNodes.Item(file.DirectoryPath)
            file.OffsetX = file.EndPort.FirstNode.Column
            DirectCast(file, DiagramElement).OffsetY = file.EndPort.FirstNode.Row
        Else
            Dim folderMaker As New FileSystemScanner

            ' The grid size is the number of whole icon slots minus one. For example, a Width of
            ' 1000 with IconSize 64 and IconMargin 16 gives 1000 / 80 = 12.5, which Int truncates
            ' to 12, leaving 11 columns.
            Dim horizonBlockNum As Integer = CInt(Int(Me.Width / (App.IconSize + App.IconMargin)) - 1)
            Dim verticalBlockNum As Integer = CInt(Int(Me.Height / (App.IconSize + App.IconMargin)) - 1)

            file.EndPort = folderMaker.LayoutFolder(file.DirectoryPath, file.Column, file.Row, App, horizonBlockNum, verticalBlockNum)

            If folderMaker.LastStatus = FileSystemScanner.ScanStatus.DirectoryMissing Then
                ' The launcher windows are hidden before the message box is shown.
                OnEffectStarting()
                MessageBox.Show("指定されたフォルダーは見つかりませんでした", "Prospector", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If
            ' A failed layout without DirectoryMissing returns False silently.
            If file.EndPort Is Nothing Then Return False

            ' A newly built layer is stored under its DirectoryPath, and its Root points back to
            ' this folder icon. The ContainsKey branch above keeps each path from being added
            ' twice.
            file.OffsetX = file.Column
            DirectCast(file, DiagramElement).OffsetY = file.Row
            file.EndPort.Title = file.DirectoryPath
            file.EndPort.LayerKey = file.DirectoryPath
            file.EndPort.Root = file
            SceneNodes.Add(file.DirectoryPath, file.EndPort)
            RaiseEffectFinished()
        End If

        Return True
    End Function

    ''' <summary>
    ''' A True fitToView gives the ZoomInFit effect; False gives ZoomIn.
    ''' </summary>
    Private Sub StartLaunch(ByVal fitToView As Boolean)

        ' A Nothing focus does nothing. A folder without a layer (when ExtendFolderLayer is on) is
        ' built first, and it zooms in only if the build succeeds. A folder with a layer zooms in
        ' directly. Any other IconItem clears Hover and plays Launch. A GradientShape zooms in
        ' only when it has an EndPort.
        If IconLayer.CurrentItem.Focus Is Nothing Then Exit Sub
        If IconLayer.CurrentItem.Mode = NodeGraph.NodeMode.コンテキストメニュー Then
            LaunchSpecialCommand()
            Exit Sub
        End If

        If TypeOf IconLayer.CurrentItem.Focus Is IconItem Then
            Dim file As IconItem = CType(IconLayer.CurrentItem.Focus, IconItem)

            If file.IsFolder AndAlso file.EndPort Is Nothing AndAlso App.ExtendFolderLayer Then
                If SetupFolders(file) Then
                    If fitToView Then
                        StartEffect(DisplaySettings.ZoomLevel.ZoomInFit)
                    Else
                        StartEffect(DisplaySettings.ZoomLevel.ZoomIn)
                    End If
                End If

            ElseIf file.IsFolder AndAlso file.EndPort IsNot Nothing Then
                If fitToView Then
                    StartEffect(DisplaySettings.ZoomLevel.ZoomInFit)
                Else
                    StartEffect(DisplaySettings.ZoomLevel.ZoomIn)
                End If
                Exit Sub

            Else
                IconLayer.CurrentItem.Hover = Nothing
                StartEffect(DisplaySettings.ZoomLevel.Launch)
                Exit Sub
            End If
        End If

        If TypeOf IconLayer.CurrentItem.Focus Is GradientShape Then
            If CType(IconLayer.CurrentItem.Focus, GradientShape).EndPort IsNot Nothing Then
                If fitToView Then
                    StartEffect(DisplaySettings.ZoomLevel.ZoomInFit)
                Else
                    StartEffect(DisplaySettings.ZoomLevel.ZoomIn)
                End If
            End If

            Exit Sub
        End If
    End Sub

    Private Sub LaunchSpecialCommand()
        Dim lastFolder As DiagramElement
        Dim backFolder As DiagramElement

        ' Dispatches on the menu item's Text. "ShowProperty" and any unrecognised text do nothing.
        Select Case IconLayer.CurrentItem.Focus.Text
            Case "Backward"
                StartEffect(DisplaySettings.ZoomLevel.JumpToFocus)

            Case "Explorer"
                StartEffect(DisplaySettings.ZoomLevel.Launch)

            Case "GotoConfig"
                ' Switches the layer to the graph of the first focusable element, detaches that
                ' element's node from its Parent, queues the node as QueuedLink and then closes
                ' the launcher.
                lastFolder = ContextMenuBuilder.FindFirstFocusable(IconLayer.CurrentItem)
                IconLayer.CurrentItem = lastFolder.EndPort

                lastFolder.EndPort.NodeAt(lastFolder.Column, lastFolder.Row).Parent = Nothing
                QueuedLink = lastFolder.EndPort.NodeAt(lastFolder.Column, lastFolder.Row)

                CloseLauncher()

            Case "ShowProperty"

            Case "RefreshDynamicFolderIcon"
                backFolder = ContextMenuBuilder.FindFirstFocusable(IconLayer.CurrentItem)
                ' The folder icon and SceneNodes are both passed to RemoveContainerTree before
                ' SetupFolders lays the folder out again. The Boolean result of SetupFolders is
                ' ignored, so JumpToFocus runs either way.
                FileSystemScanner.RemoveContainerTree(CType(backFolder.EndPort.NodeAt(backFolder.Column, backFolder.Row), IconItem), SceneNodes)
                SetupFolders(CType(backFolder.EndPort.NodeAt(backFolder.Column, backFolder.Row), IconItem))
                RaiseEffectFinished()
                StartEffect(DisplaySettings.ZoomLevel.JumpToFocus)

            Case "MoveStartPosition"
                StartEffect(DisplaySettings.ZoomLevel.JumpToFocusAndReturn)
        End Select
    End Sub

    Private Sub GoDynamicFolder()
        ' While the context menu is showing, the menu trigger leaves it with JumpToFocus.
        ' Otherwise, a menu is built only for an IconItem or GradientShape focus; any other focus,
        ' including Nothing, does nothing.
        If IconLayer.CurrentItem.Mode = NodeGraph.NodeMode.コンテキストメニュー Then
            StartEffect(DisplaySettings.ZoomLevel.JumpToFocus)
            Exit Sub
        End If

        If TypeOf IconLayer.CurrentItem.Focus Is IconItem OrElse _
            TypeOf IconLayer.CurrentItem.Focus Is GradientShape Then
            Dim builder As New ContextMenuBuilder
            builder.BuildMenu(IconLayer.CurrentItem, IconLayer.CurrentItem.Focus, backgndFolder, App)

            IconLayer.CurrentItem = backgndFolder
            StartEffect(DisplaySettings.ZoomLevel.ZoomFit)
        End If
    End Sub

    Public Sub PanView(ByVal x As Integer, ByVal y As Integer, ByVal button As priterex.capture.MouseCapture.MouseButtons)
        ' Ignored while an effect is running. The distance from AnchorPoint is scaled by the
        ' invert factor, the move rate and the graph Scale, and then the cursor is reset so the
        ' next call measures only new movement. For example, with AnchorPoint.X 500, x 510,
        ' factors of 1 and Scale 2, PanX grows by 20.
        If EffectTimer.Enabled Then Exit Sub

        IconLayer.PanX -= (AnchorPoint.X - x) * CInt(App.MouseInvertX) * App.MouseMoveRateX * IconLayer.CurrentItem.Scale
        IconLayer.PanY -= (AnchorPoint.Y - y) * CInt(App.MouseInvertY) * App.MouseMoveRateY * IconLayer.CurrentItem.Scale
        Cursor.Position = AnchorPoint

        ' Keeps its value between calls. Each change of focus restarts the caption fade and clears
        ' Hover; the first call with a Nothing focus changes nothing.
        Static lastMouseWheeledItem As DiagramElement = Nothing
        If lastMouseWheeledItem IsNot IconLayer.CurrentItem.Focus Then
            IconLayer.FadeAlpha = -TransitionSpan
            IconLayer.CaptionTimer.Start()

            lastMouseWheeledItem = IconLayer.CurrentItem.Focus
            IconLayer.CurrentItem.Hover = Nothing
        End If

        IconLayer.Invalidate()
    End Sub

    Private Sub OnLauncher_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles IconLayer.MouseDown, Me.MouseDown
        ' Only a left press on an IconItem sets Hover, and the repaint is skipped when Hover
        ' already matches the focus.
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub

        If IconLayer.CurrentItem.Focus Is Nothing Then Exit Sub
        If Not TypeOf IconLayer.CurrentItem.Focus Is IconItem Then Exit Sub
        If IconLayer.CurrentItem.Hover Is IconLayer.CurrentItem.Focus Then Exit Sub

        IconLayer.CurrentItem.Hover = IconLayer.CurrentItem.Focus
        IconLayer.Invalidate()
    End Sub

    Private Sub OnLauncher_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles IconLayer.MouseUp, Me.MouseUp
        If IconLayer.CurrentItem.Hover IsNot Nothing Then
            IconLayer.CurrentItem.Hover = Nothing
            IconLayer.Invalidate()
        End If

        ' On a blank area, BlankVanish closes the launcher, and BlankBackward zooms out only when
        ' there is history. In any other case the handling falls through to the checks below.
        If IconLayer.CurrentItem.Focus Is Nothing Then
            Select Case e.Button
                Case App.LauncherTriggerBlankVanish
                    StartEffect(DisplaySettings.ZoomLevel.BigToSmall)
                    Exit Sub

                Case App.LauncherTriggerBlankBackward
                    If NodeHistory.Count > 0 Then
                        StartEffect(DisplaySettings.ZoomLevel.ZoomOut)
                        Exit Sub
                    End If

            End Select
        End If

        ' The branches are tested in order, so if trigger buttons overlap, launching wins over the
        ' context menu and the context menu wins over backward.
        If (TypeOf IconLayer.CurrentItem.Focus Is IconItem AndAlso _
            CType(IconLayer.CurrentItem.Focus, IconItem).IsFolder AndAlso _
            e.Button = App.LauncherTriggerFolderExtend) OrElse _
            (TypeOf IconLayer.CurrentItem.Focus Is IconItem AndAlso _
            Not CType(IconLayer.CurrentItem.Focus, IconItem).IsFolder AndAlso _
            e.Button = App.LauncherTriggerFileExecute) OrElse _
            (Not TypeOf IconLayer.CurrentItem.Focus Is IconItem AndAlso _
            e.Button = Windows.Forms.MouseButtons.Left) Then
            ' A Nothing focus also satisfies the third condition above, because it is not an
            ' IconItem, so this guard is needed.
            If IconLayer.CurrentItem.Focus IsNot Nothing Then
                StartLaunch()
            End If

        ElseIf e.Button = App.LauncherTriggerContextMenu Then
            GoDynamicFolder()

        ElseIf e.Button = App.LauncherTriggerBackward Then
            If IconLayer.CurrentItem.Mode = NodeGraph.NodeMode.コンテキストメニュー Then
                StartEffect(DisplaySettings.ZoomLevel.JumpToFocus)
            ElseIf NodeHistory.Count > 0 Then
                StartEffect(DisplaySettings.ZoomLevel.ZoomOut)
            End If

        End If
    End Sub

    Private Sub OnLauncher_MouseWheel(ByVal sender As Object, ByVal e As MouseEventArgs) Handles IconLayer.MouseWheel, Me.MouseWheel
        If Not Visible Then Exit Sub
        If EffectTimer.Enabled Then Exit Sub
        ' The wheel only records the current scale into App.MouseWheelZoomLimit.
        App.MouseWheelZoomLimit = IconLayer.CurrentItem.Scale
    End Sub

    Protected Overrides Sub OnEffectCompleted(ByVal e As DisplaySettings.ZoomLevel)
        ' Runs after every effect to restart the caption fade; the base implementation is not
        ' called.
        IconLayer.FadeAlpha = -TransitionSpan
        IconLayer.CaptionTimer.Start()
    End Sub

    Public Sub ShowFavorites()
        ' With empty history, the view returns to focus in one step. Otherwise, ReturnStepCount is
        ' assigned before StartEffect is called.
        If NodeHistory.Count = 0 Then
            StartEffect(DisplaySettings.ZoomLevel.ReturnFocus)
        Else
            CurrentEffect.ReturnStepCount = 6.0
            StartEffect(DisplaySettings.ZoomLevel.ReturnStep)
        End If
    End Sub
End Class
