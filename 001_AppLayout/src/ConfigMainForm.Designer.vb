<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConfigMainForm
    Inherits MainFormBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            Me.CurrentPropertyPanel = Nothing
            If Me.CursorMarker IsNot Nothing Then
                Me.CursorMarker.Dispose()
                Me.CursorMarker = Nothing
            End If
            Me.LinkTargetLayer = Nothing
            Me.LayerSetDocument = Nothing
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ConfigMainForm))
        Me.MainSplitContainer = New System.Windows.Forms.SplitContainer
        Me.LayersControl = New LayerTreeControl
        Me.MainMenu = New System.Windows.Forms.MenuStrip
        Me.LayerSetMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewLayerSetMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenLayerSetMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LayerSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.SaveLayerSetMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LayerMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddLayerMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteLayerMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GlobalSettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DefaultSettingsMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HotKeyPanel = New HotKeyPropertyForm
        Me.IconTipPanel = New IconTipPropertyControl
        Me.TextTipPanel = New TextTipPropertyForm
        Me.DragDropPanel = New DragDropEditor
        Me.BlankPanel = New BlankTipPanel
        Me.LinkGateTipPanel = New LinkGateTipProperty
        Me.BackgroundPanel = New System.Windows.Forms.Panel
        Me.HorizontalScrollBar = New System.Windows.Forms.HScrollBar
        Me.VerticalScrollBar = New System.Windows.Forms.VScrollBar
        Me.LeftClickMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GateTipMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextTipMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileTipMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.PasteMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RightClickMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SendToBackMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CutMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteChipMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExplorerSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.OpenInExplorerMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LayerSetOpenDialog = New System.Windows.Forms.OpenFileDialog
        Me.LayerSetSaveDialog = New System.Windows.Forms.SaveFileDialog
        Me.MainSplitContainer.Panel1.SuspendLayout()
        Me.MainSplitContainer.Panel2.SuspendLayout()
        Me.MainSplitContainer.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.LeftClickMenu.SuspendLayout()
        Me.RightClickMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainSplitContainer
        '
        Me.MainSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainSplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.MainSplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.MainSplitContainer.Name = "SplitContainer1"
        '
        'MainSplitContainer.Panel1
        '
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LayersControl)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.MainMenu)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.HotKeyPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.IconTipPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.TextTipPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.DragDropPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.BlankPanel)
        Me.MainSplitContainer.Panel1.Controls.Add(Me.LinkGateTipPanel)
        '
        'MainSplitContainer.Panel2
        '
        Me.MainSplitContainer.Panel2.Controls.Add(Me.BackgroundPanel)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.HorizontalScrollBar)
        Me.MainSplitContainer.Panel2.Controls.Add(Me.VerticalScrollBar)
        Me.MainSplitContainer.Size = New System.Drawing.Size(1085, 673)
        Me.MainSplitContainer.SplitterDistance = 351
        Me.MainSplitContainer.TabIndex = 3
        '
        'LayersControl
        '
        Me.LayersControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LayersControl.Catalog = Nothing
        Me.LayersControl.NodeEntries = Nothing
        Me.LayersControl.Location = New System.Drawing.Point(0, 27)
        Me.LayersControl.Name = "LayersControl1"
        Me.LayersControl.SelectedNode = Nothing
        Me.LayersControl.SelectedItem = Nothing
        Me.LayersControl.Size = New System.Drawing.Size(348, 234)
        Me.LayersControl.TabIndex = 0
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LayerSetMenuItem, Me.LayerMenuItem, Me.SettingsMenuItem})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MenuStrip1"
        Me.MainMenu.Size = New System.Drawing.Size(351, 26)
        Me.MainMenu.TabIndex = 6
        Me.MainMenu.Text = "MenuStrip1"
        '
        'LayerSetMenuItem
        '
        Me.LayerSetMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewLayerSetMenuItem, Me.OpenLayerSetMenuItem, Me.LayerSeparator, Me.SaveLayerSetMenuItem})
        Me.LayerSetMenuItem.Name = "ﾚｲﾔｰｾｯﾄToolStripMenuItem"
        Me.LayerSetMenuItem.Size = New System.Drawing.Size(62, 22)
        Me.LayerSetMenuItem.Text = "ﾚｲﾔｰｾｯﾄ"
        '
        'NewLayerSetMenuItem
        '
        Me.NewLayerSetMenuItem.Name = "新規ﾚｲﾔｰｾｯﾄToolStripMenuItem"
        Me.NewLayerSetMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.NewLayerSetMenuItem.Text = "新規ﾚｲﾔｰｾｯﾄ"
        '
        'OpenLayerSetMenuItem
        '
        Me.OpenLayerSetMenuItem.Name = "ﾚｲﾔｰｾｯﾄを開くToolStripMenuItem"
        Me.OpenLayerSetMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.OpenLayerSetMenuItem.Text = "ﾚｲﾔｰｾｯﾄを開く"
        '
        'LayerSeparator
        '
        Me.LayerSeparator.Name = "ToolStripMenuItem1"
        Me.LayerSeparator.Size = New System.Drawing.Size(151, 6)
        '
        'SaveLayerSetMenuItem
        '
        Me.SaveLayerSetMenuItem.Name = "ﾚｲﾔｰｾｯﾄの保存ToolStripMenuItem"
        Me.SaveLayerSetMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.SaveLayerSetMenuItem.Text = "ﾚｲﾔｰｾｯﾄの保存"
        '
        'LayerMenuItem
        '
        Me.LayerMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddLayerMenuItem, Me.DeleteLayerMenuItem})
        Me.LayerMenuItem.Name = "ﾚｲﾔｰToolStripMenuItem"
        Me.LayerMenuItem.Size = New System.Drawing.Size(44, 22)
        Me.LayerMenuItem.Text = "ﾚｲﾔｰ"
        '
        'AddLayerMenuItem
        '
        Me.AddLayerMenuItem.Name = "追加ToolStripMenuItem"
        Me.AddLayerMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.AddLayerMenuItem.Text = "追加"
        '
        'DeleteLayerMenuItem
        '
        Me.DeleteLayerMenuItem.Name = "削除ToolStripMenuItem"
        Me.DeleteLayerMenuItem.Size = New System.Drawing.Size(100, 22)
        Me.DeleteLayerMenuItem.Text = "削除"
        '
        'SettingsMenuItem
        '
        Me.SettingsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GlobalSettingsMenuItem, Me.DefaultSettingsMenuItem})
        Me.SettingsMenuItem.Name = "設定ToolStripMenuItem"
        Me.SettingsMenuItem.Size = New System.Drawing.Size(44, 22)
        Me.SettingsMenuItem.Text = "設定"
        '
        'GlobalSettingsMenuItem
        '
        Me.GlobalSettingsMenuItem.Name = "全体設定ToolStripMenuItem"
        Me.GlobalSettingsMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.GlobalSettingsMenuItem.Text = "全体設定"
        '
        'DefaultSettingsMenuItem
        '
        Me.DefaultSettingsMenuItem.Name = "既定の設定ToolStripMenuItem"
        Me.DefaultSettingsMenuItem.Size = New System.Drawing.Size(148, 22)
        Me.DefaultSettingsMenuItem.Text = "既定値の設定"
        '
        'HotKeyPanel
        '
        Me.HotKeyPanel.ItemsByName = Nothing
        Me.HotKeyPanel.CurrentEntry = Nothing
        Me.HotKeyPanel.Location = New System.Drawing.Point(0, 267)
        Me.HotKeyPanel.Name = "HotKeyProperty1"
        Me.HotKeyPanel.IsStartPositionSelectMode = False
        Me.HotKeyPanel.Size = New System.Drawing.Size(348, 406)
        Me.HotKeyPanel.CurrentItem = Nothing
        Me.HotKeyPanel.TabIndex = 8
        '
        'IconTipPanel
        '
        Me.IconTipPanel.ItemsByName = Nothing
        Me.IconTipPanel.Location = New System.Drawing.Point(2, 267)
        Me.IconTipPanel.Name = "IconTipProperty1"
        Me.IconTipPanel.Size = New System.Drawing.Size(344, 403)
        Me.IconTipPanel.CurrentItem = Nothing
        Me.IconTipPanel.TabIndex = 5
        '
        'TextTipPanel
        '
        Me.TextTipPanel.ItemsByName = Nothing
        Me.TextTipPanel.Location = New System.Drawing.Point(0, 267)
        Me.TextTipPanel.Name = "TextTipProperty1"
        Me.TextTipPanel.RelationSelected = False
        Me.TextTipPanel.Size = New System.Drawing.Size(352, 404)
        Me.TextTipPanel.CurrentItem = Nothing
        Me.TextTipPanel.TabIndex = 4
        '
        'DragDropPanel
        '
        Me.DragDropPanel.ItemsByName = Nothing
        Me.DragDropPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DragDropPanel.Location = New System.Drawing.Point(0, 267)
        Me.DragDropPanel.Name = "DragAndDropProperty1"
        Me.DragDropPanel.Size = New System.Drawing.Size(347, 406)
        Me.DragDropPanel.CurrentItem = Nothing
        Me.DragDropPanel.TabIndex = 3
        '
        'BlankPanel
        '
        Me.BlankPanel.ItemsByName = Nothing
        Me.BlankPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BlankPanel.Location = New System.Drawing.Point(2, 267)
        Me.BlankPanel.Name = "BlankProperty1"
        Me.BlankPanel.Size = New System.Drawing.Size(345, 405)
        Me.BlankPanel.CurrentItem = Nothing
        Me.BlankPanel.TabIndex = 2
        '
        'LinkGateTipPanel
        '
        Me.LinkGateTipPanel.ItemsByName = Nothing
        Me.LinkGateTipPanel.Location = New System.Drawing.Point(0, 267)
        Me.LinkGateTipPanel.Name = "LinkGateTipProperty1"
        Me.LinkGateTipPanel.ShootLinkChecked = False
        Me.LinkGateTipPanel.Size = New System.Drawing.Size(348, 406)
        Me.LinkGateTipPanel.CurrentItem = Nothing
        Me.LinkGateTipPanel.TabIndex = 1
        '
        'BackgroundPanel
        '
        Me.BackgroundPanel.AllowDrop = True
        Me.BackgroundPanel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BackgroundPanel.BackColor = System.Drawing.Color.Black
        Me.BackgroundPanel.Location = New System.Drawing.Point(0, 0)
        Me.BackgroundPanel.Name = "BackGroundPanel"
        Me.BackgroundPanel.Size = New System.Drawing.Size(703, 644)
        Me.BackgroundPanel.TabIndex = 0
        '
        'HorizontalScrollBar
        '
        Me.HorizontalScrollBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HorizontalScrollBar.Location = New System.Drawing.Point(0, 647)
        Me.HorizontalScrollBar.Name = "ScrollH"
        Me.HorizontalScrollBar.Size = New System.Drawing.Size(708, 26)
        Me.HorizontalScrollBar.TabIndex = 4
        '
        'VerticalScrollBar
        '
        Me.VerticalScrollBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VerticalScrollBar.Location = New System.Drawing.Point(706, 0)
        Me.VerticalScrollBar.Name = "ScrollV"
        Me.VerticalScrollBar.Size = New System.Drawing.Size(24, 644)
        Me.VerticalScrollBar.TabIndex = 3
        '
        'LeftClickMenu
        '
        Me.LeftClickMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GateTipMenuItem, Me.TextTipMenuItem, Me.FileTipMenuItem, Me.PasteSeparator, Me.PasteMenuItem})
        Me.LeftClickMenu.Name = "ContextMenuLayerForLeftClick"
        Me.LeftClickMenu.Size = New System.Drawing.Size(197, 120)
        '
        'GateTipMenuItem
        '
        Me.GateTipMenuItem.Name = "ゲートチップの作成ToolStripMenuItem"
        Me.GateTipMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.GateTipMenuItem.Text = "ゲートチップの作成"
        '
        'TextTipMenuItem
        '
        Me.TextTipMenuItem.Name = "テキストチップの作成ToolStripMenuItem"
        Me.TextTipMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.TextTipMenuItem.Text = "テキストチップの作成"
        '
        'FileTipMenuItem
        '
        Me.FileTipMenuItem.Name = "ファイルチップの作成ToolStripMenuItem"
        Me.FileTipMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.FileTipMenuItem.Text = "ファイルチップの作成"
        '
        'PasteSeparator
        '
        Me.PasteSeparator.Name = "ToolStripMenuItem3"
        Me.PasteSeparator.Size = New System.Drawing.Size(193, 6)
        '
        'PasteMenuItem
        '
        Me.PasteMenuItem.Name = "貼り付けToolStripMenuItem"
        Me.PasteMenuItem.Size = New System.Drawing.Size(196, 22)
        Me.PasteMenuItem.Text = "貼り付け"
        '
        'RightClickMenu
        '
        Me.RightClickMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SendToBackMenuItem, Me.CutMenuItem, Me.CopyMenuItem, Me.DeleteChipMenuItem, Me.ExplorerSeparator, Me.OpenInExplorerMenuItem})
        Me.RightClickMenu.Name = "ContextMenuLayerForRightClick"
        Me.RightClickMenu.Size = New System.Drawing.Size(167, 98)
        '
        'SendToBackMenuItem
        '
        Me.SendToBackMenuItem.Name = "最背面へ移動ToolStripMenuItem"
        Me.SendToBackMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.SendToBackMenuItem.Text = "最背面へ移動"
        '
        'CutMenuItem
        '
        Me.CutMenuItem.Name = "切り取りToolStripMenuItem"
        Me.CutMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.CutMenuItem.Text = "切り取り"
        '
        'CopyMenuItem
        '
        Me.CopyMenuItem.Name = "コピーToolStripMenuItem"
        Me.CopyMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.CopyMenuItem.Text = "コピー"
        '
        'DeleteChipMenuItem
        '
        Me.DeleteChipMenuItem.Name = "削除ToolStripMenuItem1"
        Me.DeleteChipMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.DeleteChipMenuItem.Text = "削除"
        '
        'ExplorerSeparator
        '
        Me.ExplorerSeparator.Name = "ToolStripMenuItem2"
        Me.ExplorerSeparator.Size = New System.Drawing.Size(163, 6)
        '
        'OpenInExplorerMenuItem
        '
        Me.OpenInExplorerMenuItem.Name = "ｴｸｽﾌﾟﾛｰﾗｰで開くToolStripMenuItem"
        Me.OpenInExplorerMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.OpenInExplorerMenuItem.Text = "ｴｸｽﾌﾟﾛｰﾗｰで開く"
        '
        'LayerSetOpenDialog
        '
        Me.LayerSetOpenDialog.FileName = "OpenFileDialog1"
        '
        'ConfigMainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGray
        Me.ClientSize = New System.Drawing.Size(1085, 673)
        Me.Controls.Add(Me.MainSplitContainer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenu
        Me.Name = "ConfigMainForm"
        Me.Text = "ConfigMainForm"
        Me.MainSplitContainer.Panel1.ResumeLayout(False)
        Me.MainSplitContainer.Panel1.PerformLayout()
        Me.MainSplitContainer.Panel2.ResumeLayout(False)
        Me.MainSplitContainer.ResumeLayout(False)
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.LeftClickMenu.ResumeLayout(False)
        Me.RightClickMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainSplitContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents BackgroundPanel As System.Windows.Forms.Panel
    Friend WithEvents HorizontalScrollBar As System.Windows.Forms.HScrollBar
    Friend WithEvents VerticalScrollBar As System.Windows.Forms.VScrollBar
    Friend WithEvents LayersControl As LayerTreeControl
    Friend WithEvents LinkGateTipPanel As LinkGateTipProperty
    Friend WithEvents BlankPanel As BlankTipPanel
    Friend WithEvents LeftClickMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GateTipMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextTipMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileTipMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DragDropPanel As DragDropEditor
    Friend WithEvents TextTipPanel As TextTipPropertyForm
    Friend WithEvents IconTipPanel As IconTipPropertyControl
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents LayerSetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewLayerSetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenLayerSetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LayerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddLayerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteLayerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LayerSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveLayerSetMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RightClickMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteChipMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HotKeyPanel As HotKeyPropertyForm
    Friend WithEvents LayerSetOpenDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LayerSetSaveDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ExplorerSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenInExplorerMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendToBackMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PasteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GlobalSettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefaultSettingsMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
