' Fills a NodeGraph with a context menu around the element that has focus in another graph. A
' one-cell copy of that element sits at the centre, and command icons with their text labels are
' placed in the cells around it. BuildMenu first rebuilds the icons and labels it needs through
' the Create methods, which store them in the instance fields, and only then places them, so each
' call replaces the objects from the previous menu. Each command icon carries an InputConstants
' keyword in its Text and is linked both ways with its label.
Option Strict On
Option Explicit On
''' <summary>
''' プロスペクタメニューを作る
''' </summary>
Public Class ContextMenuBuilder
    ''' <summary>
    ''' 戻る
    ''' </summary>
    Private _backItem As IconItem = Nothing
    ''' <summary>
    ''' 戻る ラベル
    ''' </summary>
    Private _backLabel As TextOverlay = Nothing
    ''' <summary>
    ''' エクスプローラーで開く
    ''' </summary>
    Private _explorerItem As IconItem = Nothing
    ''' <summary>
    ''' エクスプローラーで開く ラベル
    ''' </summary>
    Private _explorerLabel As TextOverlay = Nothing
    ''' <summary>
    ''' 編集画面へ
    ''' </summary>
    Private _configItem As IconItem = Nothing
    ''' <summary>
    ''' 編集画面へ ラベル
    ''' </summary>
    Private _configLabel As TextOverlay = Nothing
    ''' <summary>
    ''' ﾌｫﾙﾀﾞ再読み込み
    ''' </summary>
    Private _refreshItem As IconItem = Nothing
    ''' <summary>
    ''' ﾌｫﾙﾀﾞ再読み込み ラベル
    ''' </summary>
    Private _refreshLabel As TextOverlay = Nothing
    ''' <summary>
    ''' 表示位置に戻る
    ''' </summary>
    Private _startPositionItem As IconItem = Nothing
    ''' <summary>
    ''' 表示位置に戻る ラベル
    ''' </summary>
    Private _startPositionLabel As TextOverlay = Nothing
    ''' <summary>
    ''' 表題のラベル
    ''' </summary>
    Private _titleLabel As TextOverlay
    ''' <summary>
    ''' コンテキストメニューを作る
    ''' </summary>
    Public Sub BuildMenu(ByVal source As NodeGraph, ByVal target As DiagramElement, ByVal menu As NodeGraph, ByVal settings As AppSettings)

        ' The menu shows a clone rather than the focused element itself. The clone is linked back
        ' through EndPort to the graph it came from, OffsetX/OffsetY record the focused cell
        ' there, and the 1x1 size makes it fill one menu cell.
        Dim focusCopy As DiagramElement = source.Focus.Clone()
        focusCopy.EndPort = source
        focusCopy.OffsetX = source.Focus.Column
        focusCopy.OffsetY = source.Focus.Row
        focusCopy.Size = New System.Drawing.Size(1, 1)

        ' Clearing first removes every node of the previous menu, since the same graph is refilled
        ' on each call.
        menu.Clear()
        If TypeOf (focusCopy) Is IconItem Then
            menu.Title = "「" & CType(focusCopy, IconItem).DisplayName & "」のメニュー"
        Else
            menu.Title = "「ゲートチップ」のメニュー"
        End If
        menu.Mode = NodeGraph.NodeMode.コンテキストメニュー

        CreateTitleLabel(settings, menu.Title)

        ' The title label goes three columns left of and two rows above the focused cell in the
        ' source graph, e.g. focus at (10, 6) puts it at (7, 4).
        menu.PlaceNode(_titleLabel, source.Focus.Column - 3, source.Focus.Row - 2)

        menu.AddNode(focusCopy)
        ' The menu's Scale is a third of LayerSpanZ less than the source's, e.g. source Scale 10
        ' with LayerSpanZ 3 gives 9.
        menu.Scale = source.Scale - settings.LayerSpanZ / 3

        menu.Root = focusCopy


        'ラベルを作る
        CreateConfigItem(settings)
        ' Back and start-position icons are built on every call because they are placed
        ' unconditionally below.
        CreateBackItem(settings)
        CreateStartPositionItem(settings)
        ' Explorer and refresh items are rebuilt for every IconItem target, so the explorer item's
        ' Title is always the argument for this target.
        If TypeOf (target) Is IconItem Then
            CreateExplorerItem(settings, CType(target, IconItem))
            CreateRefreshItem(settings)
        End If


        ' The refresh icon is placed only for a folder IconItem whose EndPort graph is in 下位 mode.
        ' This test implies the IconItem check above, so _refreshItem has already been rebuilt in
        ' this call before it is used here.
        If TypeOf (target) Is IconItem AndAlso (CType(target, IconItem).IsFolder = True) AndAlso _
            target.EndPort IsNot Nothing AndAlso target.EndPort.Mode = NodeGraph.NodeMode.下位 Then
            menu.PlaceNode(_refreshItem, focusCopy.Column + 1, focusCopy.Row - 1)

            ' Each label cell is computed from its icon's Column and Row as they stand after the
            ' icon's PlaceNode call, e.g. a refresh icon at (c+1, r-1) puts its label at (c+2,
            ' r-1).
            menu.PlaceNode(_refreshLabel, _refreshItem.Column + 1, _refreshItem.Row)
        End If

        ' Around the centre (c, r), back sits at (c, r-2), explorer at (c-1, r-1), refresh at
        ' (c+1, r-1), start position at (c+1, r+1) and config at (c-1, r+1).
        menu.PlaceNode(_backItem, focusCopy.Column, focusCopy.Row - 2) '戻る

        If TypeOf (target) Is IconItem Then
            menu.PlaceNode(_explorerItem, focusCopy.Column - 1, focusCopy.Row - 1) 'エクスプローラーで開く
            ' Left-hand labels go two columns left of their icon and are MiddleRight aligned, so a
            ' label 2 wide ends in the column next to the icon. Right-hand labels go one column
            ' right with TopLeft alignment.
            menu.PlaceNode(_explorerLabel, _explorerItem.Column - 2, _explorerItem.Row) 'エクスプローラーで開く　ラベル
        End If

        menu.PlaceNode(_startPositionItem, focusCopy.Column + 1, focusCopy.Row + 1) '表示位置に戻る
        menu.PlaceNode(_startPositionLabel, _startPositionItem.Column + 1, _startPositionItem.Row) '表示位置に戻る　ラベル

        ' The editor link appears only when the menu was opened from a Normal graph.
        If source.Mode = NodeGraph.NodeMode.Normal Then
            menu.PlaceNode(_configItem, focusCopy.Column - 1, focusCopy.Row + 1) '編集画面へ
            menu.PlaceNode(_configLabel, _configItem.Column - 2, _configItem.Row) '編集画面へ　ラベル
        End If

    End Sub
    ''' <summary>
    ''' The title label is rebuilt on each call. The leading line break starts the title one line
    ''' down within its 7x5 area, and the outline colour is the background colour passed to
    ''' AdjustBrightness with -100.
    ''' </summary>
    Private Sub CreateTitleLabel(ByVal settings As AppSettings, ByVal title As String)

        _titleLabel = New TextOverlay( _
            vbNewLine & title _
        )

        _titleLabel.OutlineColor = GraphicsUtil.AdjustBrightness(settings.BackgroundColor, -100)
        _titleLabel.Size = New System.Drawing.Size(7, 5)
        _titleLabel.Alignment = TextOverlay.AnchorPosition.MiddleLeft

    End Sub
    Private Sub CreateBackItem(ByVal settings As AppSettings)
        ' The back item is the only command icon built with the two-argument IconItem constructor,
        ' and its label is the only one that takes the settings' default alignment.
        _backItem = New IconItem("右クリックしたレイヤーに戻ります", "右クリックしたレイヤーに戻ります")
        ' Text holds the keyword that names this icon's command, and a non-empty Text is also what
        ' makes FindFirstFocusable skip it.
        _backItem.Text = InputConstants.Backward

        _backItem.UseSmallIcon = False
        _backItem.UseMediumIcon = False
        _backItem.UseLargeIcon = True
        _backItem.DisplayName = "右クリックしたレイヤーに戻ります"
        _backLabel = New TextOverlay("戻る")
        _backLabel.OutlineColor = settings.TextChipDefaultBackColor
        _backLabel.TextColor = settings.TextChipDefaultForeColor
        _backLabel.TextFont = settings.TextChipDefaultFont
        _backLabel.Alignment = settings.TextChipDefaultCreateAlign
        _backLabel.Size = New System.Drawing.Size(2, 1)
        _backItem.Label = _backLabel
        _backLabel.Label = _backItem
    End Sub
    Private Sub CreateExplorerItem(ByVal settings As AppSettings, ByVal target As IconItem)
        ' GetExplorerArgument derives the argument from the target element passed to BuildMenu,
        ' not from the focused copy.
        _explorerItem = New IconItem("explorer.exe")
        _explorerItem.Text = InputConstants.Explorer
        ' The explorer item carries its command-line argument in Title, built from the target.
        _explorerItem.Arguments = GraphicsUtil.GetExplorerArgument(target)
        _explorerItem.UseSmallIcon = False
        _explorerItem.UseMediumIcon = False
        _explorerItem.UseLargeIcon = True
        _explorerItem.DisplayName = "エクスプローラーで開きます"
        _explorerLabel = New TextOverlay("ｴｸｽﾌﾟﾛｰﾗｰで開く")
        _explorerLabel.OutlineColor = settings.TextChipDefaultBackColor
        _explorerLabel.TextColor = settings.TextChipDefaultForeColor
        _explorerLabel.TextFont = settings.TextChipDefaultFont
        _explorerLabel.Alignment = TextOverlay.AnchorPosition.MiddleRight
        _explorerLabel.Size = New System.Drawing.Size(2, 1)

        _explorerItem.Label = _explorerLabel
        _explorerLabel.Label = _explorerItem
    End Sub
    Private Sub CreateConfigItem(ByVal settings As AppSettings)
        _configItem = New IconItem("編集画面へ移動します")
        _configItem.Text = InputConstants.GotoConfig

        _configItem.UseSmallIcon = False
        _configItem.UseMediumIcon = False
        _configItem.UseLargeIcon = True
        _configItem.DisplayName = "編集画面へ移動します"
        _configLabel = New TextOverlay("編集画面へ")
        _configLabel.OutlineColor = settings.TextChipDefaultBackColor
        _configLabel.TextColor = settings.TextChipDefaultForeColor
        _configLabel.TextFont = settings.TextChipDefaultFont
        _configLabel.Alignment = TextOverlay.AnchorPosition.MiddleRight
        _configLabel.Size = New System.Drawing.Size(2, 1)

        _configItem.Label = _configLabel
        _configLabel.Label = _configItem

    End Sub
    Private Sub CreateRefreshItem(ByVal settings As AppSettings)
        _refreshItem = New IconItem("ﾌｫﾙﾀﾞを再読み込みします")
        _refreshItem.Text = InputConstants.RefreshDynamicFolderIcon

        _refreshItem.UseSmallIcon = False
        _refreshItem.UseMediumIcon = False
        _refreshItem.UseLargeIcon = True
        _refreshItem.DisplayName = "フォルダを再読み込みします"
        _refreshLabel = New TextOverlay("フォルダを最新に")
        _refreshLabel.OutlineColor = settings.TextChipDefaultBackColor
        _refreshLabel.TextColor = settings.TextChipDefaultForeColor
        _refreshLabel.TextFont = settings.TextChipDefaultFont
        _refreshLabel.Alignment = TextOverlay.AnchorPosition.TopLeft
        _refreshLabel.Size = New System.Drawing.Size(2, 1)

        _refreshItem.Label = _refreshLabel
        _refreshLabel.Label = _refreshItem
    End Sub
    Private Sub CreateStartPositionItem(ByVal settings As AppSettings)

        _startPositionItem = New IconItem("初期表示位置に戻ります")
        _startPositionItem.Text = InputConstants.MoveStartPosition

        _startPositionItem.UseSmallIcon = False
        _startPositionItem.UseMediumIcon = False
        _startPositionItem.UseLargeIcon = True
        _startPositionItem.DisplayName = "初期表示位置に戻ります"
        _startPositionLabel = New TextOverlay("初期表示位置に移動")
        _startPositionLabel.OutlineColor = settings.TextChipDefaultBackColor
        _startPositionLabel.TextColor = settings.TextChipDefaultForeColor
        _startPositionLabel.TextFont = settings.TextChipDefaultFont
        _startPositionLabel.Alignment = TextOverlay.AnchorPosition.TopLeft
        _startPositionLabel.Size = New System.Drawing.Size(2, 1)
        _startPositionItem.Label = _startPositionLabel
        _startPositionLabel.Label = _startPositionItem
    End Sub
    ''' <summary>
    ''' Returns the first element, in graph.Values order, that is either an IconItem with empty Text
    ''' or a GradientShape, or Nothing when there is none. Command icons, whose Text holds a
    ''' keyword, and all other element types are skipped by Continue For.
    ''' </summary>
    Public Shared Function FindFirstFocusable(ByVal graph As NodeGraph) As DiagramElement
        For Each element As DiagramElement In graph.Values
            If TypeOf (element) Is IconItem AndAlso CType((element), IconItem).Text = "" Then
            ElseIf TypeOf (element) Is GradientShape Then
            Else
                Continue For
            End If
            Return element
        Next
        Return Nothing
    End Function
End Class
