Partial Class SettingsForm
    Inherits System.Windows.Forms.Form

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsForm))
        Me.MainPanel = New System.Windows.Forms.Panel
        Me.TriggerGroupBox11 = New System.Windows.Forms.GroupBox
        Me.BlankBackwardTriggerComboBox = New System.Windows.Forms.ComboBox
        Me.BlankLabel75 = New System.Windows.Forms.Label
        Me.BlankVanishTriggerComboBox = New System.Windows.Forms.ComboBox
        Me.BlankLabel74 = New System.Windows.Forms.Label
        Me.BackwardTriggerComboBox = New System.Windows.Forms.ComboBox
        Me.TriggerLabel26 = New System.Windows.Forms.Label
        Me.ContextMenuTriggerComboBox = New System.Windows.Forms.ComboBox
        Me.TriggerLabel24 = New System.Windows.Forms.Label
        Me.FolderExplorerTriggerComboBox = New System.Windows.Forms.ComboBox
        Me.TriggerLabel22 = New System.Windows.Forms.Label
        Me.FolderExtendTriggerComboBox = New System.Windows.Forms.ComboBox
        Me.TriggerLabel18 = New System.Windows.Forms.Label
        Me.FileExplorerTriggerComboBox = New System.Windows.Forms.ComboBox
        Me.TriggerLabel17 = New System.Windows.Forms.Label
        Me.FileExecuteTriggerComboBox = New System.Windows.Forms.ComboBox
        Me.TriggerLabel7 = New System.Windows.Forms.Label
        Me.RenderGroupBox = New System.Windows.Forms.GroupBox
        Me.AnimationEffectSpeedRateLabel = New System.Windows.Forms.Label
        Me.FogDensityLabel = New System.Windows.Forms.Label
        Me.AnimationLabel33 = New System.Windows.Forms.Label
        Me.PerspectiveYRatioLabel = New System.Windows.Forms.Label
        Me.AnimationEffectSpeedRateBar = New System.Windows.Forms.TrackBar
        Me.PerspectiveXRatioLabel = New System.Windows.Forms.Label
        Me.PerspectivePowerLabel = New System.Windows.Forms.Label
        Me.TipSpanZLabel = New System.Windows.Forms.Label
        Me.IconMerginPixelLabel = New System.Windows.Forms.Label
        Me.ExtendFolderGroupBox12 = New System.Windows.Forms.GroupBox
        Me.ExtendFolderFileDeployOrderComboBox = New System.Windows.Forms.ComboBox
        Me.ExtendLabel28 = New System.Windows.Forms.Label
        Me.ExtendFolderFileDeployOrderButton = New System.Windows.Forms.Button
        Me.ExtendFolderSymbolColorLabel = New System.Windows.Forms.Label
        Me.ExtendFolderLabel32 = New System.Windows.Forms.Label
        Me.ExtendFolderLayerCheckBox = New System.Windows.Forms.CheckBox
        Me.BlankLabel73 = New System.Windows.Forms.Label
        Me.BlankLabel71 = New System.Windows.Forms.Label
        Me.ExtendLabel69 = New System.Windows.Forms.Label
        Me.ExtendLabel67 = New System.Windows.Forms.Label
        Me.ExtendLabel65 = New System.Windows.Forms.Label
        Me.BlankLabel72 = New System.Windows.Forms.Label
        Me.ExtendLabel63 = New System.Windows.Forms.Label
        Me.BlankLabel70 = New System.Windows.Forms.Label
        Me.ExtendLabel61 = New System.Windows.Forms.Label
        Me.ExtendLabel68 = New System.Windows.Forms.Label
        Me.GuidanceGroupBox10 = New System.Windows.Forms.GroupBox
        Me.GuidanceDirectionComboBox = New System.Windows.Forms.ComboBox
        Me.GuidanceLabel59 = New System.Windows.Forms.Label
        Me.GuidanceBackColorButton = New System.Windows.Forms.Button
        Me.GuidanceBackColorLabel = New System.Windows.Forms.Label
        Me.GuidanceLabel58 = New System.Windows.Forms.Label
        Me.GuidanceForeColorButton = New System.Windows.Forms.Button
        Me.GuidanceForeColorLabel = New System.Windows.Forms.Label
        Me.GuidanceLabel56 = New System.Windows.Forms.Label
        Me.GuidanceFontButton = New System.Windows.Forms.Button
        Me.GuidanceFontLabel = New System.Windows.Forms.Label
        Me.GuidanceLabel54 = New System.Windows.Forms.Label
        Me.GuidanceVisibleCheckBox = New System.Windows.Forms.CheckBox
        Me.ExtendLabel66 = New System.Windows.Forms.Label
        Me.ExtendLabel64 = New System.Windows.Forms.Label
        Me.RadarGroupBox9 = New System.Windows.Forms.GroupBox
        Me.RadarWidthPixelNumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.RadarPositionComboBox = New System.Windows.Forms.ComboBox
        Me.RadarLabel52 = New System.Windows.Forms.Label
        Me.RadarLabel51 = New System.Windows.Forms.Label
        Me.RadarVisibleAreaColorButton = New System.Windows.Forms.Button
        Me.RadarVisibleAreaColorLabel = New System.Windows.Forms.Label
        Me.RadarBackColorButton = New System.Windows.Forms.Button
        Me.RadarLabel49 = New System.Windows.Forms.Label
        Me.RadarBackColorLabel = New System.Windows.Forms.Label
        Me.RadarLabel48 = New System.Windows.Forms.Label
        Me.RadarBlipColorButton = New System.Windows.Forms.Button
        Me.RadarBlipColorLabel = New System.Windows.Forms.Label
        Me.RadarLabel46 = New System.Windows.Forms.Label
        Me.RadarVisibleCheckBox = New System.Windows.Forms.CheckBox
        Me.ExtendLabel62 = New System.Windows.Forms.Label
        Me.CaptionGroupBox8 = New System.Windows.Forms.GroupBox
        Me.CenterGuideColorButton = New System.Windows.Forms.Button
        Me.CenterGuideColorLabel = New System.Windows.Forms.Label
        Me.CenterGuideLabel44 = New System.Windows.Forms.Label
        Me.CenterGuideVisibleCheckBox = New System.Windows.Forms.CheckBox
        Me.ExtendLabel60 = New System.Windows.Forms.Label
        Me.TenkeyGroupBox7 = New System.Windows.Forms.GroupBox
        Me.TenkeyGuideFontButton = New System.Windows.Forms.Button
        Me.TenkeyGuideFontLabel = New System.Windows.Forms.Label
        Me.TenkeyLabel42 = New System.Windows.Forms.Label
        Me.TenkeyGuideTypeComboBox = New System.Windows.Forms.ComboBox
        Me.TenkeyLabel40 = New System.Windows.Forms.Label
        Me.TenkeyEvenNumberColorButton = New System.Windows.Forms.Button
        Me.TenkeyEvenNumberColorLabel = New System.Windows.Forms.Label
        Me.TenkeyLabel39 = New System.Windows.Forms.Label
        Me.TenkeyOddNumberColorButton = New System.Windows.Forms.Button
        Me.TenkeyOddNumberColorLabel = New System.Windows.Forms.Label
        Me.TenkeyLabel37 = New System.Windows.Forms.Label
        Me.LayerTitleGroupBox6 = New System.Windows.Forms.GroupBox
        Me.LayerTitleDirectionComboBox = New System.Windows.Forms.ComboBox
        Me.LayerTitleLabel31 = New System.Windows.Forms.Label
        Me.LayerTitleForeColorButton = New System.Windows.Forms.Button
        Me.LayerTitleForeColorLabel = New System.Windows.Forms.Label
        Me.LayerTitleLabel34 = New System.Windows.Forms.Label
        Me.LayerTitleFontButton = New System.Windows.Forms.Button
        Me.LayerTitleFontLabel = New System.Windows.Forms.Label
        Me.LayerTitleLabel36 = New System.Windows.Forms.Label
        Me.LayerTitleVisibleCheckBox = New System.Windows.Forms.CheckBox
        Me.ThumbnailGroupBox5 = New System.Windows.Forms.GroupBox
        Me.CaptionDefaultKindComboBox = New System.Windows.Forms.ComboBox
        Me.CaptionLabel30 = New System.Windows.Forms.Label
        Me.CaptionForeColorButton = New System.Windows.Forms.Button
        Me.CaptionForeColorLabel = New System.Windows.Forms.Label
        Me.CaptionLabel29 = New System.Windows.Forms.Label
        Me.CaptionBackColorButton = New System.Windows.Forms.Button
        Me.CaptionBackColorLabel = New System.Windows.Forms.Label
        Me.CaptionLabel27 = New System.Windows.Forms.Label
        Me.CaptionFontButton = New System.Windows.Forms.Button
        Me.CaptionFontLabel = New System.Windows.Forms.Label
        Me.CaptionLabel25 = New System.Windows.Forms.Label
        Me.GridGroupBox4 = New System.Windows.Forms.GroupBox
        Me.GridColorButton = New System.Windows.Forms.Button
        Me.GridColorLabel = New System.Windows.Forms.Label
        Me.GridLabel23 = New System.Windows.Forms.Label
        Me.GridVisibleCheckBox = New System.Windows.Forms.CheckBox
        Me.SelectedRectColor2Button = New System.Windows.Forms.Button
        Me.SelectedRectColor2Label = New System.Windows.Forms.Label
        Me.SelectedRectLabel19 = New System.Windows.Forms.Label
        Me.SelectedRectColor1Button = New System.Windows.Forms.Button
        Me.SelectedRectColor1Label = New System.Windows.Forms.Label
        Me.TipSizePixelNumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.BitmapThumbnailMaxSizeNumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.RenderingDepthNumericUpDown = New System.Windows.Forms.NumericUpDown
        Me.TipLabel16 = New System.Windows.Forms.Label
        Me.ThumbnailLabel21 = New System.Windows.Forms.Label
        Me.TipLabel20 = New System.Windows.Forms.Label
        Me.RenderLabel15 = New System.Windows.Forms.Label
        Me.RenderLabel14 = New System.Windows.Forms.Label
        Me.FogDensityBar = New System.Windows.Forms.TrackBar
        Me.RenderLabel13 = New System.Windows.Forms.Label
        Me.PerspectiveYRatioBar = New System.Windows.Forms.TrackBar
        Me.RenderLabel12 = New System.Windows.Forms.Label
        Me.PerspectiveXRatioBar = New System.Windows.Forms.TrackBar
        Me.RenderLabel11 = New System.Windows.Forms.Label
        Me.PerspectivePowerBar = New System.Windows.Forms.TrackBar
        Me.RenderLabel10 = New System.Windows.Forms.Label
        Me.IconMerginPixelBar = New System.Windows.Forms.TrackBar
        Me.RenderLabel9 = New System.Windows.Forms.Label
        Me.TipSpanZBar = New System.Windows.Forms.TrackBar
        Me.BackGroundGroupBox = New System.Windows.Forms.GroupBox
        Me.BackGroundOpacityLabel = New System.Windows.Forms.Label
        Me.BackGroundSizeYLabel = New System.Windows.Forms.Label
        Me.BackGroundSizeXLabel = New System.Windows.Forms.Label
        Me.BackGroundPictureFileNameTextBox = New System.Windows.Forms.TextBox
        Me.BackGroundBackColorButton = New System.Windows.Forms.Button
        Me.BackGroundPictureFileNameButton = New System.Windows.Forms.Button
        Me.BackGroundBackColorLabel = New System.Windows.Forms.Label
        Me.BackGroundPictureFileNameLabel = New System.Windows.Forms.Label
        Me.BackGroundSizeLabel = New System.Windows.Forms.Label
        Me.BackGroundUseScreenshotCheckBox = New System.Windows.Forms.CheckBox
        Me.ExtendLabel57 = New System.Windows.Forms.Label
        Me.ExtendLabel53 = New System.Windows.Forms.Label
        Me.ExtendLabel47 = New System.Windows.Forms.Label
        Me.ExtendLabel55 = New System.Windows.Forms.Label
        Me.BackGroundOpacityCaptionLabel = New System.Windows.Forms.Label
        Me.ExtendLabel50 = New System.Windows.Forms.Label
        Me.ExtendLabel45 = New System.Windows.Forms.Label
        Me.BackGroundSizeXCaptionLabel = New System.Windows.Forms.Label
        Me.BackGroundSizeYCaptionLabel = New System.Windows.Forms.Label
        Me.BackGroundOpacityBar = New System.Windows.Forms.TrackBar
        Me.BackGroundSizeYBar = New System.Windows.Forms.TrackBar
        Me.BackGroundSizeXBar = New System.Windows.Forms.TrackBar
        Me.MouseGroupBox = New System.Windows.Forms.GroupBox
        Me.MouseMoveYLabel = New System.Windows.Forms.Label
        Me.MouseMoveXLabel = New System.Windows.Forms.Label
        Me.KeepLastLayerCheckBox = New System.Windows.Forms.CheckBox
        Me.MouseRestoreAxisCheckBox = New System.Windows.Forms.CheckBox
        Me.MouseInvertedWheelCheckBox = New System.Windows.Forms.CheckBox
        Me.MouseInvertedYCheckBox = New System.Windows.Forms.CheckBox
        Me.MouseInvertedXCheckBox = New System.Windows.Forms.CheckBox
        Me.MouseLabel2 = New System.Windows.Forms.Label
        Me.MouseLabel1 = New System.Windows.Forms.Label
        Me.MouseMoveYBar = New System.Windows.Forms.TrackBar
        Me.MouseMoveXBar = New System.Windows.Forms.TrackBar
        Me.ExtendLabel43 = New System.Windows.Forms.Label
        Me.ExtendLabel41 = New System.Windows.Forms.Label
        Me.ExtendLabel38 = New System.Windows.Forms.Label
        Me.ExtendLabel35 = New System.Windows.Forms.Label
        Me.ColorPicker = New System.Windows.Forms.ColorDialog
        Me.FontPicker = New System.Windows.Forms.FontDialog
        Me.FilePicker = New System.Windows.Forms.OpenFileDialog
        Me.HintTooltip = New System.Windows.Forms.ToolTip(Me._components)
        Me.CancelCloseButton = New System.Windows.Forms.Button
        Me.OKButton = New System.Windows.Forms.Button
        Me.RestoreDefaultButton = New System.Windows.Forms.Button
        Me.MouseWheelZoomLabel = New System.Windows.Forms.Label
        Me.MouseWheelLabel77 = New System.Windows.Forms.Label
        Me.MouseWheelZoomBar = New System.Windows.Forms.TrackBar
        Me.MouseWheelLabel78 = New System.Windows.Forms.Label
        Me.MouseWheelLabel79 = New System.Windows.Forms.Label
        Me.MainPanel.SuspendLayout()
        Me.TriggerGroupBox11.SuspendLayout()
        Me.RenderGroupBox.SuspendLayout()
        CType(Me.AnimationEffectSpeedRateBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ExtendFolderGroupBox12.SuspendLayout()
        Me.GuidanceGroupBox10.SuspendLayout()
        Me.RadarGroupBox9.SuspendLayout()
        CType(Me.RadarWidthPixelNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CaptionGroupBox8.SuspendLayout()
        Me.TenkeyGroupBox7.SuspendLayout()
        Me.LayerTitleGroupBox6.SuspendLayout()
        Me.ThumbnailGroupBox5.SuspendLayout()
        Me.GridGroupBox4.SuspendLayout()
        CType(Me.TipSizePixelNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BitmapThumbnailMaxSizeNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RenderingDepthNumericUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FogDensityBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PerspectiveYRatioBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PerspectiveXRatioBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PerspectivePowerBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IconMerginPixelBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TipSpanZBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BackGroundGroupBox.SuspendLayout()
        CType(Me.BackGroundOpacityBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BackGroundSizeYBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BackGroundSizeXBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MouseGroupBox.SuspendLayout()
        CType(Me.MouseMoveYBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MouseMoveXBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MouseWheelZoomBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPanel
        '
        Me.MainPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.MainPanel.AutoScroll = True
        Me.MainPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MainPanel.Controls.Add(Me.TriggerGroupBox11)
        Me.MainPanel.Controls.Add(Me.RenderGroupBox)
        Me.MainPanel.Controls.Add(Me.BackGroundGroupBox)
        Me.MainPanel.Controls.Add(Me.MouseGroupBox)
        Me.MainPanel.Location = New System.Drawing.Point(0, -4)
        Me.MainPanel.Name = "Panel1"
        Me.MainPanel.Size = New System.Drawing.Size(403, 646)
        Me.MainPanel.TabIndex = 0
        '
        'TriggerGroupBox11
        '
        Me.TriggerGroupBox11.Controls.Add(Me.BlankBackwardTriggerComboBox)
        Me.TriggerGroupBox11.Controls.Add(Me.BlankLabel75)
        Me.TriggerGroupBox11.Controls.Add(Me.BlankVanishTriggerComboBox)
        Me.TriggerGroupBox11.Controls.Add(Me.BlankLabel74)
        Me.TriggerGroupBox11.Controls.Add(Me.BackwardTriggerComboBox)
        Me.TriggerGroupBox11.Controls.Add(Me.TriggerLabel26)
        Me.TriggerGroupBox11.Controls.Add(Me.ContextMenuTriggerComboBox)
        Me.TriggerGroupBox11.Controls.Add(Me.TriggerLabel24)
        Me.TriggerGroupBox11.Controls.Add(Me.FolderExplorerTriggerComboBox)
        Me.TriggerGroupBox11.Controls.Add(Me.TriggerLabel22)
        Me.TriggerGroupBox11.Controls.Add(Me.FolderExtendTriggerComboBox)
        Me.TriggerGroupBox11.Controls.Add(Me.TriggerLabel18)
        Me.TriggerGroupBox11.Controls.Add(Me.FileExplorerTriggerComboBox)
        Me.TriggerGroupBox11.Controls.Add(Me.TriggerLabel17)
        Me.TriggerGroupBox11.Controls.Add(Me.FileExecuteTriggerComboBox)
        Me.TriggerGroupBox11.Controls.Add(Me.TriggerLabel7)
        Me.TriggerGroupBox11.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TriggerGroupBox11.ForeColor = System.Drawing.Color.Firebrick
        Me.TriggerGroupBox11.Location = New System.Drawing.Point(7, 570)
        Me.TriggerGroupBox11.Name = "GroupBox11"
        Me.TriggerGroupBox11.Size = New System.Drawing.Size(375, 232)
        Me.TriggerGroupBox11.TabIndex = 3
        Me.TriggerGroupBox11.TabStop = False
        Me.TriggerGroupBox11.Text = "マウスボタン割り当て"
        '
        'BlankBackwardTriggerComboBox
        '
        Me.BlankBackwardTriggerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BlankBackwardTriggerComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BlankBackwardTriggerComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BlankBackwardTriggerComboBox.FormattingEnabled = True
        Me.BlankBackwardTriggerComboBox.Location = New System.Drawing.Point(107, 200)
        Me.BlankBackwardTriggerComboBox.Name = "BlankBackwardTriggerComboBox"
        Me.BlankBackwardTriggerComboBox.Size = New System.Drawing.Size(95, 20)
        Me.BlankBackwardTriggerComboBox.TabIndex = 56
        '
        'BlankLabel75
        '
        Me.BlankLabel75.AutoSize = True
        Me.BlankLabel75.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BlankLabel75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BlankLabel75.Location = New System.Drawing.Point(7, 203)
        Me.BlankLabel75.Name = "Label75"
        Me.BlankLabel75.Size = New System.Drawing.Size(74, 12)
        Me.BlankLabel75.TabIndex = 55
        Me.BlankLabel75.Text = "空白ﾏｽで戻り"
        '
        'BlankVanishTriggerComboBox
        '
        Me.BlankVanishTriggerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BlankVanishTriggerComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BlankVanishTriggerComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BlankVanishTriggerComboBox.FormattingEnabled = True
        Me.BlankVanishTriggerComboBox.Location = New System.Drawing.Point(107, 174)
        Me.BlankVanishTriggerComboBox.Name = "BlankVanishTriggerComboBox"
        Me.BlankVanishTriggerComboBox.Size = New System.Drawing.Size(95, 20)
        Me.BlankVanishTriggerComboBox.TabIndex = 54
        '
        'BlankLabel74
        '
        Me.BlankLabel74.AutoSize = True
        Me.BlankLabel74.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BlankLabel74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BlankLabel74.Location = New System.Drawing.Point(7, 177)
        Me.BlankLabel74.Name = "Label74"
        Me.BlankLabel74.Size = New System.Drawing.Size(84, 12)
        Me.BlankLabel74.TabIndex = 53
        Me.BlankLabel74.Text = "空白ﾏｽで閉じる"
        '
        'BackwardTriggerComboBox
        '
        Me.BackwardTriggerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.BackwardTriggerComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackwardTriggerComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackwardTriggerComboBox.FormattingEnabled = True
        Me.BackwardTriggerComboBox.Location = New System.Drawing.Point(107, 148)
        Me.BackwardTriggerComboBox.Name = "BackwardTriggerComboBox"
        Me.BackwardTriggerComboBox.Size = New System.Drawing.Size(95, 20)
        Me.BackwardTriggerComboBox.TabIndex = 51
        '
        'TriggerLabel26
        '
        Me.TriggerLabel26.AutoSize = True
        Me.TriggerLabel26.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TriggerLabel26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TriggerLabel26.Location = New System.Drawing.Point(7, 151)
        Me.TriggerLabel26.Name = "Label26"
        Me.TriggerLabel26.Size = New System.Drawing.Size(89, 12)
        Me.TriggerLabel26.TabIndex = 50
        Me.TriggerLabel26.Text = "ﾚｲﾔｰ移動の戻り"
        '
        'ContextMenuTriggerComboBox
        '
        Me.ContextMenuTriggerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ContextMenuTriggerComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ContextMenuTriggerComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ContextMenuTriggerComboBox.FormattingEnabled = True
        Me.ContextMenuTriggerComboBox.Location = New System.Drawing.Point(107, 122)
        Me.ContextMenuTriggerComboBox.Name = "ContextMenuTriggerComboBox"
        Me.ContextMenuTriggerComboBox.Size = New System.Drawing.Size(95, 20)
        Me.ContextMenuTriggerComboBox.TabIndex = 49
        '
        'TriggerLabel24
        '
        Me.TriggerLabel24.AutoSize = True
        Me.TriggerLabel24.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TriggerLabel24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TriggerLabel24.Location = New System.Drawing.Point(7, 125)
        Me.TriggerLabel24.Name = "Label24"
        Me.TriggerLabel24.Size = New System.Drawing.Size(66, 12)
        Me.TriggerLabel24.TabIndex = 48
        Me.TriggerLabel24.Text = "ﾒﾆｭｰの表示"
        '
        'FolderExplorerTriggerComboBox
        '
        Me.FolderExplorerTriggerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FolderExplorerTriggerComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FolderExplorerTriggerComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FolderExplorerTriggerComboBox.FormattingEnabled = True
        Me.FolderExplorerTriggerComboBox.Location = New System.Drawing.Point(107, 96)
        Me.FolderExplorerTriggerComboBox.Name = "FolderExplorerTriggerComboBox"
        Me.FolderExplorerTriggerComboBox.Size = New System.Drawing.Size(95, 20)
        Me.FolderExplorerTriggerComboBox.TabIndex = 47
        '
        'TriggerLabel22
        '
        Me.TriggerLabel22.AutoSize = True
        Me.TriggerLabel22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TriggerLabel22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TriggerLabel22.Location = New System.Drawing.Point(7, 99)
        Me.TriggerLabel22.Name = "Label22"
        Me.TriggerLabel22.Size = New System.Drawing.Size(96, 12)
        Me.TriggerLabel22.TabIndex = 46
        Me.TriggerLabel22.Text = "ﾌｫﾙﾀﾞの場所を開く"
        '
        'FolderExtendTriggerComboBox
        '
        Me.FolderExtendTriggerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FolderExtendTriggerComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FolderExtendTriggerComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FolderExtendTriggerComboBox.FormattingEnabled = True
        Me.FolderExtendTriggerComboBox.Location = New System.Drawing.Point(107, 70)
        Me.FolderExtendTriggerComboBox.Name = "FolderExtendTriggerComboBox"
        Me.FolderExtendTriggerComboBox.Size = New System.Drawing.Size(95, 20)
        Me.FolderExtendTriggerComboBox.TabIndex = 45
        '
        'TriggerLabel18
        '
        Me.TriggerLabel18.AutoSize = True
        Me.TriggerLabel18.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TriggerLabel18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TriggerLabel18.Location = New System.Drawing.Point(7, 73)
        Me.TriggerLabel18.Name = "Label18"
        Me.TriggerLabel18.Size = New System.Drawing.Size(69, 12)
        Me.TriggerLabel18.TabIndex = 44
        Me.TriggerLabel18.Text = "ﾌｫﾙﾀﾞの展開"
        '
        'FileExplorerTriggerComboBox
        '
        Me.FileExplorerTriggerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FileExplorerTriggerComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FileExplorerTriggerComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FileExplorerTriggerComboBox.FormattingEnabled = True
        Me.FileExplorerTriggerComboBox.Location = New System.Drawing.Point(107, 44)
        Me.FileExplorerTriggerComboBox.Name = "FileExplorerTriggerComboBox"
        Me.FileExplorerTriggerComboBox.Size = New System.Drawing.Size(95, 20)
        Me.FileExplorerTriggerComboBox.TabIndex = 43
        '
        'TriggerLabel17
        '
        Me.TriggerLabel17.AutoSize = True
        Me.TriggerLabel17.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TriggerLabel17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TriggerLabel17.Location = New System.Drawing.Point(7, 48)
        Me.TriggerLabel17.Name = "Label17"
        Me.TriggerLabel17.Size = New System.Drawing.Size(94, 12)
        Me.TriggerLabel17.TabIndex = 42
        Me.TriggerLabel17.Text = "ﾌｧｲﾙの場所を開く"
        '
        'FileExecuteTriggerComboBox
        '
        Me.FileExecuteTriggerComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FileExecuteTriggerComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FileExecuteTriggerComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FileExecuteTriggerComboBox.FormattingEnabled = True
        Me.FileExecuteTriggerComboBox.Location = New System.Drawing.Point(107, 19)
        Me.FileExecuteTriggerComboBox.Name = "FileExecuteTriggerComboBox"
        Me.FileExecuteTriggerComboBox.Size = New System.Drawing.Size(95, 20)
        Me.FileExecuteTriggerComboBox.TabIndex = 41
        '
        'TriggerLabel7
        '
        Me.TriggerLabel7.AutoSize = True
        Me.TriggerLabel7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TriggerLabel7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TriggerLabel7.Location = New System.Drawing.Point(7, 22)
        Me.TriggerLabel7.Name = "Label7"
        Me.TriggerLabel7.Size = New System.Drawing.Size(67, 12)
        Me.TriggerLabel7.TabIndex = 40
        Me.TriggerLabel7.Text = "ﾌｧｲﾙの実行"
        '
        'RenderGroupBox
        '
        Me.RenderGroupBox.Controls.Add(Me.AnimationEffectSpeedRateLabel)
        Me.RenderGroupBox.Controls.Add(Me.FogDensityLabel)
        Me.RenderGroupBox.Controls.Add(Me.AnimationLabel33)
        Me.RenderGroupBox.Controls.Add(Me.PerspectiveYRatioLabel)
        Me.RenderGroupBox.Controls.Add(Me.AnimationEffectSpeedRateBar)
        Me.RenderGroupBox.Controls.Add(Me.PerspectiveXRatioLabel)
        Me.RenderGroupBox.Controls.Add(Me.PerspectivePowerLabel)
        Me.RenderGroupBox.Controls.Add(Me.TipSpanZLabel)
        Me.RenderGroupBox.Controls.Add(Me.IconMerginPixelLabel)
        Me.RenderGroupBox.Controls.Add(Me.ExtendFolderGroupBox12)
        Me.RenderGroupBox.Controls.Add(Me.BlankLabel73)
        Me.RenderGroupBox.Controls.Add(Me.BlankLabel71)
        Me.RenderGroupBox.Controls.Add(Me.ExtendLabel69)
        Me.RenderGroupBox.Controls.Add(Me.ExtendLabel67)
        Me.RenderGroupBox.Controls.Add(Me.ExtendLabel65)
        Me.RenderGroupBox.Controls.Add(Me.BlankLabel72)
        Me.RenderGroupBox.Controls.Add(Me.ExtendLabel63)
        Me.RenderGroupBox.Controls.Add(Me.BlankLabel70)
        Me.RenderGroupBox.Controls.Add(Me.ExtendLabel61)
        Me.RenderGroupBox.Controls.Add(Me.ExtendLabel68)
        Me.RenderGroupBox.Controls.Add(Me.GuidanceGroupBox10)
        Me.RenderGroupBox.Controls.Add(Me.ExtendLabel66)
        Me.RenderGroupBox.Controls.Add(Me.ExtendLabel64)
        Me.RenderGroupBox.Controls.Add(Me.RadarGroupBox9)
        Me.RenderGroupBox.Controls.Add(Me.ExtendLabel62)
        Me.RenderGroupBox.Controls.Add(Me.CaptionGroupBox8)
        Me.RenderGroupBox.Controls.Add(Me.ExtendLabel60)
        Me.RenderGroupBox.Controls.Add(Me.TenkeyGroupBox7)
        Me.RenderGroupBox.Controls.Add(Me.LayerTitleGroupBox6)
        Me.RenderGroupBox.Controls.Add(Me.ThumbnailGroupBox5)
        Me.RenderGroupBox.Controls.Add(Me.GridGroupBox4)
        Me.RenderGroupBox.Controls.Add(Me.SelectedRectColor2Button)
        Me.RenderGroupBox.Controls.Add(Me.SelectedRectColor2Label)
        Me.RenderGroupBox.Controls.Add(Me.SelectedRectLabel19)
        Me.RenderGroupBox.Controls.Add(Me.SelectedRectColor1Button)
        Me.RenderGroupBox.Controls.Add(Me.SelectedRectColor1Label)
        Me.RenderGroupBox.Controls.Add(Me.TipSizePixelNumericUpDown)
        Me.RenderGroupBox.Controls.Add(Me.BitmapThumbnailMaxSizeNumericUpDown)
        Me.RenderGroupBox.Controls.Add(Me.RenderingDepthNumericUpDown)
        Me.RenderGroupBox.Controls.Add(Me.TipLabel16)
        Me.RenderGroupBox.Controls.Add(Me.ThumbnailLabel21)
        Me.RenderGroupBox.Controls.Add(Me.TipLabel20)
        Me.RenderGroupBox.Controls.Add(Me.RenderLabel15)
        Me.RenderGroupBox.Controls.Add(Me.RenderLabel14)
        Me.RenderGroupBox.Controls.Add(Me.FogDensityBar)
        Me.RenderGroupBox.Controls.Add(Me.RenderLabel13)
        Me.RenderGroupBox.Controls.Add(Me.PerspectiveYRatioBar)
        Me.RenderGroupBox.Controls.Add(Me.RenderLabel12)
        Me.RenderGroupBox.Controls.Add(Me.PerspectiveXRatioBar)
        Me.RenderGroupBox.Controls.Add(Me.RenderLabel11)
        Me.RenderGroupBox.Controls.Add(Me.PerspectivePowerBar)
        Me.RenderGroupBox.Controls.Add(Me.RenderLabel10)
        Me.RenderGroupBox.Controls.Add(Me.IconMerginPixelBar)
        Me.RenderGroupBox.Controls.Add(Me.RenderLabel9)
        Me.RenderGroupBox.Controls.Add(Me.TipSpanZBar)
        Me.RenderGroupBox.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RenderGroupBox.ForeColor = System.Drawing.Color.Firebrick
        Me.RenderGroupBox.Location = New System.Drawing.Point(7, 808)
        Me.RenderGroupBox.Name = "GroupBox3"
        Me.RenderGroupBox.Size = New System.Drawing.Size(375, 1819)
        Me.RenderGroupBox.TabIndex = 2
        Me.RenderGroupBox.TabStop = False
        Me.RenderGroupBox.Text = "レイヤーデザイン"
        '
        'AnimationEffectSpeedRateLabel
        '
        Me.AnimationEffectSpeedRateLabel.AutoSize = True
        Me.AnimationEffectSpeedRateLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AnimationEffectSpeedRateLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AnimationEffectSpeedRateLabel.Location = New System.Drawing.Point(97, 488)
        Me.AnimationEffectSpeedRateLabel.Name = "AnimationEffectSpeedRateLabel"
        Me.AnimationEffectSpeedRateLabel.Size = New System.Drawing.Size(26, 15)
        Me.AnimationEffectSpeedRateLabel.TabIndex = 47
        Me.AnimationEffectSpeedRateLabel.Text = "1.0"
        '
        'FogDensityLabel
        '
        Me.FogDensityLabel.AutoSize = True
        Me.FogDensityLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FogDensityLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FogDensityLabel.Location = New System.Drawing.Point(95, 299)
        Me.FogDensityLabel.Name = "FogDensityLabel"
        Me.FogDensityLabel.Size = New System.Drawing.Size(26, 15)
        Me.FogDensityLabel.TabIndex = 44
        Me.FogDensityLabel.Text = "1.0"
        '
        'AnimationLabel33
        '
        Me.AnimationLabel33.AutoSize = True
        Me.AnimationLabel33.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AnimationLabel33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AnimationLabel33.Location = New System.Drawing.Point(3, 491)
        Me.AnimationLabel33.Name = "Label33"
        Me.AnimationLabel33.Size = New System.Drawing.Size(90, 12)
        Me.AnimationLabel33.TabIndex = 46
        Me.AnimationLabel33.Text = "アニメーション速度"
        '
        'PerspectiveYRatioLabel
        '
        Me.PerspectiveYRatioLabel.AutoSize = True
        Me.PerspectiveYRatioLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PerspectiveYRatioLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PerspectiveYRatioLabel.Location = New System.Drawing.Point(87, 248)
        Me.PerspectiveYRatioLabel.Name = "PerspectiveYRatioLabel"
        Me.PerspectiveYRatioLabel.Size = New System.Drawing.Size(34, 15)
        Me.PerspectiveYRatioLabel.TabIndex = 44
        Me.PerspectiveYRatioLabel.Text = "1.00"
        '
        'AnimationEffectSpeedRateBar
        '
        Me.AnimationEffectSpeedRateBar.Location = New System.Drawing.Point(138, 475)
        Me.AnimationEffectSpeedRateBar.Maximum = 40
        Me.AnimationEffectSpeedRateBar.Minimum = 10
        Me.AnimationEffectSpeedRateBar.Name = "AnimationEffectSpeedRateBar"
        Me.AnimationEffectSpeedRateBar.Size = New System.Drawing.Size(222, 45)
        Me.AnimationEffectSpeedRateBar.TabIndex = 45
        Me.AnimationEffectSpeedRateBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.AnimationEffectSpeedRateBar.Value = 15
        '
        'PerspectiveXRatioLabel
        '
        Me.PerspectiveXRatioLabel.AutoSize = True
        Me.PerspectiveXRatioLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PerspectiveXRatioLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PerspectiveXRatioLabel.Location = New System.Drawing.Point(88, 207)
        Me.PerspectiveXRatioLabel.Name = "PerspectiveXRatioLabel"
        Me.PerspectiveXRatioLabel.Size = New System.Drawing.Size(34, 15)
        Me.PerspectiveXRatioLabel.TabIndex = 44
        Me.PerspectiveXRatioLabel.Text = "1.00"
        '
        'PerspectivePowerLabel
        '
        Me.PerspectivePowerLabel.AutoSize = True
        Me.PerspectivePowerLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PerspectivePowerLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PerspectivePowerLabel.Location = New System.Drawing.Point(87, 167)
        Me.PerspectivePowerLabel.Name = "PerspectivePowerLabel"
        Me.PerspectivePowerLabel.Size = New System.Drawing.Size(34, 15)
        Me.PerspectivePowerLabel.TabIndex = 44
        Me.PerspectivePowerLabel.Text = "1.00"
        '
        'TipSpanZLabel
        '
        Me.TipSpanZLabel.AutoSize = True
        Me.TipSpanZLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TipSpanZLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TipSpanZLabel.Location = New System.Drawing.Point(95, 114)
        Me.TipSpanZLabel.Name = "TipSpanZLabel"
        Me.TipSpanZLabel.Size = New System.Drawing.Size(26, 15)
        Me.TipSpanZLabel.TabIndex = 44
        Me.TipSpanZLabel.Text = "1.0"
        '
        'IconMerginPixelLabel
        '
        Me.IconMerginPixelLabel.AutoSize = True
        Me.IconMerginPixelLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.IconMerginPixelLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IconMerginPixelLabel.Location = New System.Drawing.Point(96, 63)
        Me.IconMerginPixelLabel.Name = "IconMerginPixelLabel"
        Me.IconMerginPixelLabel.Size = New System.Drawing.Size(26, 15)
        Me.IconMerginPixelLabel.TabIndex = 44
        Me.IconMerginPixelLabel.Text = "1.0"
        '
        'ExtendFolderGroupBox12
        '
        Me.ExtendFolderGroupBox12.Controls.Add(Me.ExtendFolderFileDeployOrderComboBox)
        Me.ExtendFolderGroupBox12.Controls.Add(Me.ExtendLabel28)
        Me.ExtendFolderGroupBox12.Controls.Add(Me.ExtendFolderFileDeployOrderButton)
        Me.ExtendFolderGroupBox12.Controls.Add(Me.ExtendFolderSymbolColorLabel)
        Me.ExtendFolderGroupBox12.Controls.Add(Me.ExtendFolderLabel32)
        Me.ExtendFolderGroupBox12.Controls.Add(Me.ExtendFolderLayerCheckBox)
        Me.ExtendFolderGroupBox12.ForeColor = System.Drawing.Color.Firebrick
        Me.ExtendFolderGroupBox12.Location = New System.Drawing.Point(0, 511)
        Me.ExtendFolderGroupBox12.Name = "GroupBox12"
        Me.ExtendFolderGroupBox12.Size = New System.Drawing.Size(361, 121)
        Me.ExtendFolderGroupBox12.TabIndex = 43
        Me.ExtendFolderGroupBox12.TabStop = False
        Me.ExtendFolderGroupBox12.Text = "フォルダ操作"
        '
        'ExtendFolderFileDeployOrderComboBox
        '
        Me.ExtendFolderFileDeployOrderComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ExtendFolderFileDeployOrderComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendFolderFileDeployOrderComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExtendFolderFileDeployOrderComboBox.FormattingEnabled = True
        Me.ExtendFolderFileDeployOrderComboBox.Items.AddRange(New Object() {"逆N配置（横展開）", "Z配置（縦展開）"})
        Me.ExtendFolderFileDeployOrderComboBox.Location = New System.Drawing.Point(92, 54)
        Me.ExtendFolderFileDeployOrderComboBox.Name = "ExtendFolderFileDeployOrderComboBox"
        Me.ExtendFolderFileDeployOrderComboBox.Size = New System.Drawing.Size(133, 20)
        Me.ExtendFolderFileDeployOrderComboBox.TabIndex = 35
        '
        'ExtendLabel28
        '
        Me.ExtendLabel28.AutoSize = True
        Me.ExtendLabel28.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExtendLabel28.Location = New System.Drawing.Point(9, 58)
        Me.ExtendLabel28.Name = "Label28"
        Me.ExtendLabel28.Size = New System.Drawing.Size(53, 12)
        Me.ExtendLabel28.TabIndex = 34
        Me.ExtendLabel28.Text = "展開方向"
        '
        'ExtendFolderFileDeployOrderButton
        '
        Me.ExtendFolderFileDeployOrderButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendFolderFileDeployOrderButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExtendFolderFileDeployOrderButton.Location = New System.Drawing.Point(135, 83)
        Me.ExtendFolderFileDeployOrderButton.Name = "ExtendFolderFileDeployOrderButton"
        Me.ExtendFolderFileDeployOrderButton.Size = New System.Drawing.Size(65, 32)
        Me.ExtendFolderFileDeployOrderButton.TabIndex = 22
        Me.ExtendFolderFileDeployOrderButton.Text = "選択"
        Me.ExtendFolderFileDeployOrderButton.UseVisualStyleBackColor = True
        '
        'ExtendFolderSymbolColorLabel
        '
        Me.ExtendFolderSymbolColorLabel.AutoSize = True
        Me.ExtendFolderSymbolColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendFolderSymbolColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExtendFolderSymbolColorLabel.Location = New System.Drawing.Point(206, 93)
        Me.ExtendFolderSymbolColorLabel.Name = "ExtendFolderSymbolColorLabel"
        Me.ExtendFolderSymbolColorLabel.Size = New System.Drawing.Size(41, 12)
        Me.ExtendFolderSymbolColorLabel.TabIndex = 21
        Me.ExtendFolderSymbolColorLabel.Text = "背景色"
        '
        'ExtendFolderLabel32
        '
        Me.ExtendFolderLabel32.AutoSize = True
        Me.ExtendFolderLabel32.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendFolderLabel32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExtendFolderLabel32.Location = New System.Drawing.Point(9, 93)
        Me.ExtendFolderLabel32.Name = "Label32"
        Me.ExtendFolderLabel32.Size = New System.Drawing.Size(103, 12)
        Me.ExtendFolderLabel32.TabIndex = 20
        Me.ExtendFolderLabel32.Text = "展開済みシンボル色"
        '
        'ExtendFolderLayerCheckBox
        '
        Me.ExtendFolderLayerCheckBox.AutoSize = True
        Me.ExtendFolderLayerCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendFolderLayerCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExtendFolderLayerCheckBox.Location = New System.Drawing.Point(11, 27)
        Me.ExtendFolderLayerCheckBox.Name = "ExtendFolderLayerCheckBox"
        Me.ExtendFolderLayerCheckBox.Size = New System.Drawing.Size(114, 16)
        Me.ExtendFolderLayerCheckBox.TabIndex = 0
        Me.ExtendFolderLayerCheckBox.Text = "ランチャー内で展開"
        Me.ExtendFolderLayerCheckBox.UseVisualStyleBackColor = True
        '
        'BlankLabel73
        '
        Me.BlankLabel73.AutoSize = True
        Me.BlankLabel73.BackColor = System.Drawing.Color.Transparent
        Me.BlankLabel73.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BlankLabel73.ForeColor = System.Drawing.Color.DarkCyan
        Me.BlankLabel73.Location = New System.Drawing.Point(358, 490)
        Me.BlankLabel73.Name = "Label73"
        Me.BlankLabel73.Size = New System.Drawing.Size(20, 13)
        Me.BlankLabel73.TabIndex = 5
        Me.BlankLabel73.Text = "速"
        '
        'BlankLabel71
        '
        Me.BlankLabel71.AutoSize = True
        Me.BlankLabel71.BackColor = System.Drawing.Color.Transparent
        Me.BlankLabel71.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BlankLabel71.ForeColor = System.Drawing.Color.DarkCyan
        Me.BlankLabel71.Location = New System.Drawing.Point(358, 301)
        Me.BlankLabel71.Name = "Label71"
        Me.BlankLabel71.Size = New System.Drawing.Size(20, 13)
        Me.BlankLabel71.TabIndex = 5
        Me.BlankLabel71.Text = "濃"
        '
        'ExtendLabel69
        '
        Me.ExtendLabel69.AutoSize = True
        Me.ExtendLabel69.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel69.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel69.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel69.Location = New System.Drawing.Point(358, 250)
        Me.ExtendLabel69.Name = "Label69"
        Me.ExtendLabel69.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel69.TabIndex = 5
        Me.ExtendLabel69.Text = "下"
        '
        'ExtendLabel67
        '
        Me.ExtendLabel67.AutoSize = True
        Me.ExtendLabel67.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel67.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel67.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel67.Location = New System.Drawing.Point(358, 209)
        Me.ExtendLabel67.Name = "Label67"
        Me.ExtendLabel67.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel67.TabIndex = 5
        Me.ExtendLabel67.Text = "右"
        '
        'ExtendLabel65
        '
        Me.ExtendLabel65.AutoSize = True
        Me.ExtendLabel65.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel65.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel65.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel65.Location = New System.Drawing.Point(358, 170)
        Me.ExtendLabel65.Name = "Label65"
        Me.ExtendLabel65.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel65.TabIndex = 5
        Me.ExtendLabel65.Text = "狭"
        '
        'BlankLabel72
        '
        Me.BlankLabel72.AutoSize = True
        Me.BlankLabel72.BackColor = System.Drawing.Color.Transparent
        Me.BlankLabel72.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BlankLabel72.ForeColor = System.Drawing.Color.DarkCyan
        Me.BlankLabel72.Location = New System.Drawing.Point(121, 490)
        Me.BlankLabel72.Name = "Label72"
        Me.BlankLabel72.Size = New System.Drawing.Size(20, 13)
        Me.BlankLabel72.TabIndex = 5
        Me.BlankLabel72.Text = "遅"
        '
        'ExtendLabel63
        '
        Me.ExtendLabel63.AutoSize = True
        Me.ExtendLabel63.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel63.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel63.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel63.Location = New System.Drawing.Point(358, 116)
        Me.ExtendLabel63.Name = "Label63"
        Me.ExtendLabel63.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel63.TabIndex = 5
        Me.ExtendLabel63.Text = "広"
        '
        'BlankLabel70
        '
        Me.BlankLabel70.AutoSize = True
        Me.BlankLabel70.BackColor = System.Drawing.Color.Transparent
        Me.BlankLabel70.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BlankLabel70.ForeColor = System.Drawing.Color.DarkCyan
        Me.BlankLabel70.Location = New System.Drawing.Point(121, 301)
        Me.BlankLabel70.Name = "Label70"
        Me.BlankLabel70.Size = New System.Drawing.Size(20, 13)
        Me.BlankLabel70.TabIndex = 5
        Me.BlankLabel70.Text = "淡"
        '
        'ExtendLabel61
        '
        Me.ExtendLabel61.AutoSize = True
        Me.ExtendLabel61.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel61.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel61.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel61.Location = New System.Drawing.Point(358, 65)
        Me.ExtendLabel61.Name = "Label61"
        Me.ExtendLabel61.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel61.TabIndex = 5
        Me.ExtendLabel61.Text = "広"
        '
        'ExtendLabel68
        '
        Me.ExtendLabel68.AutoSize = True
        Me.ExtendLabel68.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel68.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel68.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel68.Location = New System.Drawing.Point(121, 250)
        Me.ExtendLabel68.Name = "Label68"
        Me.ExtendLabel68.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel68.TabIndex = 5
        Me.ExtendLabel68.Text = "上"
        '
        'GuidanceGroupBox10
        '
        Me.GuidanceGroupBox10.Controls.Add(Me.GuidanceDirectionComboBox)
        Me.GuidanceGroupBox10.Controls.Add(Me.GuidanceLabel59)
        Me.GuidanceGroupBox10.Controls.Add(Me.GuidanceBackColorButton)
        Me.GuidanceGroupBox10.Controls.Add(Me.GuidanceBackColorLabel)
        Me.GuidanceGroupBox10.Controls.Add(Me.GuidanceLabel58)
        Me.GuidanceGroupBox10.Controls.Add(Me.GuidanceForeColorButton)
        Me.GuidanceGroupBox10.Controls.Add(Me.GuidanceForeColorLabel)
        Me.GuidanceGroupBox10.Controls.Add(Me.GuidanceLabel56)
        Me.GuidanceGroupBox10.Controls.Add(Me.GuidanceFontButton)
        Me.GuidanceGroupBox10.Controls.Add(Me.GuidanceFontLabel)
        Me.GuidanceGroupBox10.Controls.Add(Me.GuidanceLabel54)
        Me.GuidanceGroupBox10.Controls.Add(Me.GuidanceVisibleCheckBox)
        Me.GuidanceGroupBox10.ForeColor = System.Drawing.Color.Firebrick
        Me.GuidanceGroupBox10.Location = New System.Drawing.Point(4, 1612)
        Me.GuidanceGroupBox10.Name = "GroupBox10"
        Me.GuidanceGroupBox10.Size = New System.Drawing.Size(359, 195)
        Me.GuidanceGroupBox10.TabIndex = 42
        Me.GuidanceGroupBox10.TabStop = False
        Me.GuidanceGroupBox10.Text = "コントロールガイダンス"
        '
        'GuidanceDirectionComboBox
        '
        Me.GuidanceDirectionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GuidanceDirectionComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GuidanceDirectionComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GuidanceDirectionComboBox.FormattingEnabled = True
        Me.GuidanceDirectionComboBox.Location = New System.Drawing.Point(99, 162)
        Me.GuidanceDirectionComboBox.Name = "GuidanceDirectionComboBox"
        Me.GuidanceDirectionComboBox.Size = New System.Drawing.Size(133, 20)
        Me.GuidanceDirectionComboBox.TabIndex = 59
        '
        'GuidanceLabel59
        '
        Me.GuidanceLabel59.AutoSize = True
        Me.GuidanceLabel59.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GuidanceLabel59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GuidanceLabel59.Location = New System.Drawing.Point(14, 165)
        Me.GuidanceLabel59.Name = "Label59"
        Me.GuidanceLabel59.Size = New System.Drawing.Size(53, 12)
        Me.GuidanceLabel59.TabIndex = 58
        Me.GuidanceLabel59.Text = "表示位置"
        '
        'GuidanceBackColorButton
        '
        Me.GuidanceBackColorButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GuidanceBackColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GuidanceBackColorButton.Location = New System.Drawing.Point(99, 124)
        Me.GuidanceBackColorButton.Name = "GuidanceBackColorButton"
        Me.GuidanceBackColorButton.Size = New System.Drawing.Size(65, 32)
        Me.GuidanceBackColorButton.TabIndex = 57
        Me.GuidanceBackColorButton.Text = "選択"
        Me.GuidanceBackColorButton.UseVisualStyleBackColor = True
        '
        'GuidanceBackColorLabel
        '
        Me.GuidanceBackColorLabel.AutoSize = True
        Me.GuidanceBackColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GuidanceBackColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GuidanceBackColorLabel.Location = New System.Drawing.Point(170, 134)
        Me.GuidanceBackColorLabel.Name = "GuidanceBackColorLabel"
        Me.GuidanceBackColorLabel.Size = New System.Drawing.Size(41, 12)
        Me.GuidanceBackColorLabel.TabIndex = 56
        Me.GuidanceBackColorLabel.Text = "背景色"
        '
        'GuidanceLabel58
        '
        Me.GuidanceLabel58.AutoSize = True
        Me.GuidanceLabel58.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GuidanceLabel58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GuidanceLabel58.Location = New System.Drawing.Point(14, 134)
        Me.GuidanceLabel58.Name = "Label58"
        Me.GuidanceLabel58.Size = New System.Drawing.Size(41, 12)
        Me.GuidanceLabel58.TabIndex = 55
        Me.GuidanceLabel58.Text = "背景色"
        '
        'GuidanceForeColorButton
        '
        Me.GuidanceForeColorButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GuidanceForeColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GuidanceForeColorButton.Location = New System.Drawing.Point(99, 86)
        Me.GuidanceForeColorButton.Name = "GuidanceForeColorButton"
        Me.GuidanceForeColorButton.Size = New System.Drawing.Size(65, 32)
        Me.GuidanceForeColorButton.TabIndex = 54
        Me.GuidanceForeColorButton.Text = "選択"
        Me.GuidanceForeColorButton.UseVisualStyleBackColor = True
        '
        'GuidanceForeColorLabel
        '
        Me.GuidanceForeColorLabel.AutoSize = True
        Me.GuidanceForeColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GuidanceForeColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GuidanceForeColorLabel.Location = New System.Drawing.Point(170, 96)
        Me.GuidanceForeColorLabel.Name = "GuidanceForeColorLabel"
        Me.GuidanceForeColorLabel.Size = New System.Drawing.Size(41, 12)
        Me.GuidanceForeColorLabel.TabIndex = 53
        Me.GuidanceForeColorLabel.Text = "背景色"
        '
        'GuidanceLabel56
        '
        Me.GuidanceLabel56.AutoSize = True
        Me.GuidanceLabel56.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GuidanceLabel56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GuidanceLabel56.Location = New System.Drawing.Point(14, 96)
        Me.GuidanceLabel56.Name = "Label56"
        Me.GuidanceLabel56.Size = New System.Drawing.Size(41, 12)
        Me.GuidanceLabel56.TabIndex = 52
        Me.GuidanceLabel56.Text = "前景色"
        '
        'GuidanceFontButton
        '
        Me.GuidanceFontButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GuidanceFontButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GuidanceFontButton.Location = New System.Drawing.Point(99, 48)
        Me.GuidanceFontButton.Name = "GuidanceFontButton"
        Me.GuidanceFontButton.Size = New System.Drawing.Size(65, 32)
        Me.GuidanceFontButton.TabIndex = 51
        Me.GuidanceFontButton.Text = "選択"
        Me.GuidanceFontButton.UseVisualStyleBackColor = True
        '
        'GuidanceFontLabel
        '
        Me.GuidanceFontLabel.AutoSize = True
        Me.GuidanceFontLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GuidanceFontLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GuidanceFontLabel.Location = New System.Drawing.Point(170, 58)
        Me.GuidanceFontLabel.Name = "GuidanceFontLabel"
        Me.GuidanceFontLabel.Size = New System.Drawing.Size(41, 12)
        Me.GuidanceFontLabel.TabIndex = 50
        Me.GuidanceFontLabel.Text = "背景色"
        '
        'GuidanceLabel54
        '
        Me.GuidanceLabel54.AutoSize = True
        Me.GuidanceLabel54.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GuidanceLabel54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GuidanceLabel54.Location = New System.Drawing.Point(14, 58)
        Me.GuidanceLabel54.Name = "Label54"
        Me.GuidanceLabel54.Size = New System.Drawing.Size(38, 12)
        Me.GuidanceLabel54.TabIndex = 49
        Me.GuidanceLabel54.Text = "フォント"
        '
        'GuidanceVisibleCheckBox
        '
        Me.GuidanceVisibleCheckBox.AutoSize = True
        Me.GuidanceVisibleCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GuidanceVisibleCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GuidanceVisibleCheckBox.Location = New System.Drawing.Point(12, 28)
        Me.GuidanceVisibleCheckBox.Name = "GuidanceVisibleCheckBox"
        Me.GuidanceVisibleCheckBox.Size = New System.Drawing.Size(48, 16)
        Me.GuidanceVisibleCheckBox.TabIndex = 2
        Me.GuidanceVisibleCheckBox.Text = "表示"
        Me.GuidanceVisibleCheckBox.UseVisualStyleBackColor = True
        '
        'ExtendLabel66
        '
        Me.ExtendLabel66.AutoSize = True
        Me.ExtendLabel66.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel66.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel66.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel66.Location = New System.Drawing.Point(121, 209)
        Me.ExtendLabel66.Name = "Label66"
        Me.ExtendLabel66.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel66.TabIndex = 5
        Me.ExtendLabel66.Text = "左"
        '
        'ExtendLabel64
        '
        Me.ExtendLabel64.AutoSize = True
        Me.ExtendLabel64.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel64.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel64.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel64.Location = New System.Drawing.Point(121, 169)
        Me.ExtendLabel64.Name = "Label64"
        Me.ExtendLabel64.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel64.TabIndex = 5
        Me.ExtendLabel64.Text = "広"
        '
        'RadarGroupBox9
        '
        Me.RadarGroupBox9.Controls.Add(Me.RadarWidthPixelNumericUpDown)
        Me.RadarGroupBox9.Controls.Add(Me.RadarPositionComboBox)
        Me.RadarGroupBox9.Controls.Add(Me.RadarLabel52)
        Me.RadarGroupBox9.Controls.Add(Me.RadarLabel51)
        Me.RadarGroupBox9.Controls.Add(Me.RadarVisibleAreaColorButton)
        Me.RadarGroupBox9.Controls.Add(Me.RadarVisibleAreaColorLabel)
        Me.RadarGroupBox9.Controls.Add(Me.RadarBackColorButton)
        Me.RadarGroupBox9.Controls.Add(Me.RadarLabel49)
        Me.RadarGroupBox9.Controls.Add(Me.RadarBackColorLabel)
        Me.RadarGroupBox9.Controls.Add(Me.RadarLabel48)
        Me.RadarGroupBox9.Controls.Add(Me.RadarBlipColorButton)
        Me.RadarGroupBox9.Controls.Add(Me.RadarBlipColorLabel)
        Me.RadarGroupBox9.Controls.Add(Me.RadarLabel46)
        Me.RadarGroupBox9.Controls.Add(Me.RadarVisibleCheckBox)
        Me.RadarGroupBox9.ForeColor = System.Drawing.Color.Firebrick
        Me.RadarGroupBox9.Location = New System.Drawing.Point(5, 1375)
        Me.RadarGroupBox9.Name = "GroupBox9"
        Me.RadarGroupBox9.Size = New System.Drawing.Size(359, 223)
        Me.RadarGroupBox9.TabIndex = 41
        Me.RadarGroupBox9.TabStop = False
        Me.RadarGroupBox9.Text = "レーダー"
        '
        'RadarWidthPixelNumericUpDown
        '
        Me.RadarWidthPixelNumericUpDown.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadarWidthPixelNumericUpDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadarWidthPixelNumericUpDown.Location = New System.Drawing.Point(98, 192)
        Me.RadarWidthPixelNumericUpDown.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.RadarWidthPixelNumericUpDown.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.RadarWidthPixelNumericUpDown.Name = "RadarWidthPixelTextBox"
        Me.RadarWidthPixelNumericUpDown.Size = New System.Drawing.Size(44, 19)
        Me.RadarWidthPixelNumericUpDown.TabIndex = 46
        Me.RadarWidthPixelNumericUpDown.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'RadarPositionComboBox
        '
        Me.RadarPositionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RadarPositionComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadarPositionComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadarPositionComboBox.FormattingEnabled = True
        Me.RadarPositionComboBox.Location = New System.Drawing.Point(97, 160)
        Me.RadarPositionComboBox.Name = "RadarPositionComboBox"
        Me.RadarPositionComboBox.Size = New System.Drawing.Size(133, 20)
        Me.RadarPositionComboBox.TabIndex = 45
        '
        'RadarLabel52
        '
        Me.RadarLabel52.AutoSize = True
        Me.RadarLabel52.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadarLabel52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadarLabel52.Location = New System.Drawing.Point(12, 194)
        Me.RadarLabel52.Name = "Label52"
        Me.RadarLabel52.Size = New System.Drawing.Size(34, 12)
        Me.RadarLabel52.TabIndex = 44
        Me.RadarLabel52.Text = "大きさ"
        '
        'RadarLabel51
        '
        Me.RadarLabel51.AutoSize = True
        Me.RadarLabel51.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadarLabel51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadarLabel51.Location = New System.Drawing.Point(12, 163)
        Me.RadarLabel51.Name = "Label51"
        Me.RadarLabel51.Size = New System.Drawing.Size(53, 12)
        Me.RadarLabel51.TabIndex = 44
        Me.RadarLabel51.Text = "表示位置"
        '
        'RadarVisibleAreaColorButton
        '
        Me.RadarVisibleAreaColorButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadarVisibleAreaColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadarVisibleAreaColorButton.Location = New System.Drawing.Point(97, 122)
        Me.RadarVisibleAreaColorButton.Name = "RadarVisibleAreaColorButton"
        Me.RadarVisibleAreaColorButton.Size = New System.Drawing.Size(65, 32)
        Me.RadarVisibleAreaColorButton.TabIndex = 43
        Me.RadarVisibleAreaColorButton.Text = "選択"
        Me.RadarVisibleAreaColorButton.UseVisualStyleBackColor = True
        '
        'RadarVisibleAreaColorLabel
        '
        Me.RadarVisibleAreaColorLabel.AutoSize = True
        Me.RadarVisibleAreaColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadarVisibleAreaColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadarVisibleAreaColorLabel.Location = New System.Drawing.Point(168, 132)
        Me.RadarVisibleAreaColorLabel.Name = "RadarVisibleAreaColorLabel"
        Me.RadarVisibleAreaColorLabel.Size = New System.Drawing.Size(41, 12)
        Me.RadarVisibleAreaColorLabel.TabIndex = 42
        Me.RadarVisibleAreaColorLabel.Text = "背景色"
        '
        'RadarBackColorButton
        '
        Me.RadarBackColorButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadarBackColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadarBackColorButton.Location = New System.Drawing.Point(97, 84)
        Me.RadarBackColorButton.Name = "RadarBackColorButton"
        Me.RadarBackColorButton.Size = New System.Drawing.Size(65, 32)
        Me.RadarBackColorButton.TabIndex = 43
        Me.RadarBackColorButton.Text = "選択"
        Me.RadarBackColorButton.UseVisualStyleBackColor = True
        '
        'RadarLabel49
        '
        Me.RadarLabel49.AutoSize = True
        Me.RadarLabel49.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadarLabel49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadarLabel49.Location = New System.Drawing.Point(12, 132)
        Me.RadarLabel49.Name = "Label49"
        Me.RadarLabel49.Size = New System.Drawing.Size(65, 12)
        Me.RadarLabel49.TabIndex = 41
        Me.RadarLabel49.Text = "表示領域色"
        '
        'RadarBackColorLabel
        '
        Me.RadarBackColorLabel.AutoSize = True
        Me.RadarBackColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadarBackColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadarBackColorLabel.Location = New System.Drawing.Point(168, 94)
        Me.RadarBackColorLabel.Name = "RadarBackColorLabel"
        Me.RadarBackColorLabel.Size = New System.Drawing.Size(41, 12)
        Me.RadarBackColorLabel.TabIndex = 42
        Me.RadarBackColorLabel.Text = "背景色"
        '
        'RadarLabel48
        '
        Me.RadarLabel48.AutoSize = True
        Me.RadarLabel48.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadarLabel48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadarLabel48.Location = New System.Drawing.Point(12, 94)
        Me.RadarLabel48.Name = "Label48"
        Me.RadarLabel48.Size = New System.Drawing.Size(41, 12)
        Me.RadarLabel48.TabIndex = 41
        Me.RadarLabel48.Text = "背景色"
        '
        'RadarBlipColorButton
        '
        Me.RadarBlipColorButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadarBlipColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadarBlipColorButton.Location = New System.Drawing.Point(97, 46)
        Me.RadarBlipColorButton.Name = "RadarBlipColorButton"
        Me.RadarBlipColorButton.Size = New System.Drawing.Size(65, 32)
        Me.RadarBlipColorButton.TabIndex = 40
        Me.RadarBlipColorButton.Text = "選択"
        Me.RadarBlipColorButton.UseVisualStyleBackColor = True
        '
        'RadarBlipColorLabel
        '
        Me.RadarBlipColorLabel.AutoSize = True
        Me.RadarBlipColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadarBlipColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadarBlipColorLabel.Location = New System.Drawing.Point(168, 56)
        Me.RadarBlipColorLabel.Name = "RadarBlipColorLabel"
        Me.RadarBlipColorLabel.Size = New System.Drawing.Size(41, 12)
        Me.RadarBlipColorLabel.TabIndex = 39
        Me.RadarBlipColorLabel.Text = "背景色"
        '
        'RadarLabel46
        '
        Me.RadarLabel46.AutoSize = True
        Me.RadarLabel46.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadarLabel46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadarLabel46.Location = New System.Drawing.Point(12, 56)
        Me.RadarLabel46.Name = "Label46"
        Me.RadarLabel46.Size = New System.Drawing.Size(41, 12)
        Me.RadarLabel46.TabIndex = 38
        Me.RadarLabel46.Text = "輝点色"
        '
        'RadarVisibleCheckBox
        '
        Me.RadarVisibleCheckBox.AutoSize = True
        Me.RadarVisibleCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RadarVisibleCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadarVisibleCheckBox.Location = New System.Drawing.Point(11, 23)
        Me.RadarVisibleCheckBox.Name = "RadarVisibleCheckBox"
        Me.RadarVisibleCheckBox.Size = New System.Drawing.Size(48, 16)
        Me.RadarVisibleCheckBox.TabIndex = 1
        Me.RadarVisibleCheckBox.Text = "表示"
        Me.RadarVisibleCheckBox.UseVisualStyleBackColor = True
        '
        'ExtendLabel62
        '
        Me.ExtendLabel62.AutoSize = True
        Me.ExtendLabel62.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel62.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel62.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel62.Location = New System.Drawing.Point(121, 116)
        Me.ExtendLabel62.Name = "Label62"
        Me.ExtendLabel62.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel62.TabIndex = 5
        Me.ExtendLabel62.Text = "狭"
        '
        'CaptionGroupBox8
        '
        Me.CaptionGroupBox8.Controls.Add(Me.CenterGuideColorButton)
        Me.CaptionGroupBox8.Controls.Add(Me.CenterGuideColorLabel)
        Me.CaptionGroupBox8.Controls.Add(Me.CenterGuideLabel44)
        Me.CaptionGroupBox8.Controls.Add(Me.CenterGuideVisibleCheckBox)
        Me.CaptionGroupBox8.ForeColor = System.Drawing.Color.Firebrick
        Me.CaptionGroupBox8.Location = New System.Drawing.Point(7, 1274)
        Me.CaptionGroupBox8.Name = "GroupBox8"
        Me.CaptionGroupBox8.Size = New System.Drawing.Size(359, 90)
        Me.CaptionGroupBox8.TabIndex = 27
        Me.CaptionGroupBox8.TabStop = False
        Me.CaptionGroupBox8.Text = "センターガイド"
        '
        'CenterGuideColorButton
        '
        Me.CenterGuideColorButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CenterGuideColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CenterGuideColorButton.Location = New System.Drawing.Point(97, 46)
        Me.CenterGuideColorButton.Name = "CenterGuideColorButton"
        Me.CenterGuideColorButton.Size = New System.Drawing.Size(65, 32)
        Me.CenterGuideColorButton.TabIndex = 40
        Me.CenterGuideColorButton.Text = "選択"
        Me.CenterGuideColorButton.UseVisualStyleBackColor = True
        '
        'CenterGuideColorLabel
        '
        Me.CenterGuideColorLabel.AutoSize = True
        Me.CenterGuideColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CenterGuideColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CenterGuideColorLabel.Location = New System.Drawing.Point(168, 56)
        Me.CenterGuideColorLabel.Name = "CenterGuideColorLabel"
        Me.CenterGuideColorLabel.Size = New System.Drawing.Size(41, 12)
        Me.CenterGuideColorLabel.TabIndex = 39
        Me.CenterGuideColorLabel.Text = "背景色"
        '
        'CenterGuideLabel44
        '
        Me.CenterGuideLabel44.AutoSize = True
        Me.CenterGuideLabel44.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CenterGuideLabel44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CenterGuideLabel44.Location = New System.Drawing.Point(12, 56)
        Me.CenterGuideLabel44.Name = "Label44"
        Me.CenterGuideLabel44.Size = New System.Drawing.Size(17, 12)
        Me.CenterGuideLabel44.TabIndex = 38
        Me.CenterGuideLabel44.Text = "色"
        '
        'CenterGuideVisibleCheckBox
        '
        Me.CenterGuideVisibleCheckBox.AutoSize = True
        Me.CenterGuideVisibleCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CenterGuideVisibleCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CenterGuideVisibleCheckBox.Location = New System.Drawing.Point(11, 23)
        Me.CenterGuideVisibleCheckBox.Name = "CenterGuideVisibleCheckBox"
        Me.CenterGuideVisibleCheckBox.Size = New System.Drawing.Size(48, 16)
        Me.CenterGuideVisibleCheckBox.TabIndex = 1
        Me.CenterGuideVisibleCheckBox.Text = "表示"
        Me.CenterGuideVisibleCheckBox.UseVisualStyleBackColor = True
        '
        'ExtendLabel60
        '
        Me.ExtendLabel60.AutoSize = True
        Me.ExtendLabel60.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel60.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel60.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel60.Location = New System.Drawing.Point(121, 65)
        Me.ExtendLabel60.Name = "Label60"
        Me.ExtendLabel60.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel60.TabIndex = 5
        Me.ExtendLabel60.Text = "狭"
        '
        'TenkeyGroupBox7
        '
        Me.TenkeyGroupBox7.Controls.Add(Me.TenkeyGuideFontButton)
        Me.TenkeyGroupBox7.Controls.Add(Me.TenkeyGuideFontLabel)
        Me.TenkeyGroupBox7.Controls.Add(Me.TenkeyLabel42)
        Me.TenkeyGroupBox7.Controls.Add(Me.TenkeyGuideTypeComboBox)
        Me.TenkeyGroupBox7.Controls.Add(Me.TenkeyLabel40)
        Me.TenkeyGroupBox7.Controls.Add(Me.TenkeyEvenNumberColorButton)
        Me.TenkeyGroupBox7.Controls.Add(Me.TenkeyEvenNumberColorLabel)
        Me.TenkeyGroupBox7.Controls.Add(Me.TenkeyLabel39)
        Me.TenkeyGroupBox7.Controls.Add(Me.TenkeyOddNumberColorButton)
        Me.TenkeyGroupBox7.Controls.Add(Me.TenkeyOddNumberColorLabel)
        Me.TenkeyGroupBox7.Controls.Add(Me.TenkeyLabel37)
        Me.TenkeyGroupBox7.ForeColor = System.Drawing.Color.Firebrick
        Me.TenkeyGroupBox7.Location = New System.Drawing.Point(6, 1099)
        Me.TenkeyGroupBox7.Name = "GroupBox7"
        Me.TenkeyGroupBox7.Size = New System.Drawing.Size(358, 160)
        Me.TenkeyGroupBox7.TabIndex = 26
        Me.TenkeyGroupBox7.TabStop = False
        Me.TenkeyGroupBox7.Text = "テンキー枠"
        '
        'TenkeyGuideFontButton
        '
        Me.TenkeyGuideFontButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TenkeyGuideFontButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TenkeyGuideFontButton.Location = New System.Drawing.Point(93, 122)
        Me.TenkeyGuideFontButton.Name = "TenkeyGuideFontButton"
        Me.TenkeyGuideFontButton.Size = New System.Drawing.Size(65, 32)
        Me.TenkeyGuideFontButton.TabIndex = 48
        Me.TenkeyGuideFontButton.Text = "選択"
        Me.TenkeyGuideFontButton.UseVisualStyleBackColor = True
        '
        'TenkeyGuideFontLabel
        '
        Me.TenkeyGuideFontLabel.AutoSize = True
        Me.TenkeyGuideFontLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TenkeyGuideFontLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TenkeyGuideFontLabel.Location = New System.Drawing.Point(164, 132)
        Me.TenkeyGuideFontLabel.Name = "TenkeyGuideFontLabel"
        Me.TenkeyGuideFontLabel.Size = New System.Drawing.Size(41, 12)
        Me.TenkeyGuideFontLabel.TabIndex = 47
        Me.TenkeyGuideFontLabel.Text = "背景色"
        '
        'TenkeyLabel42
        '
        Me.TenkeyLabel42.AutoSize = True
        Me.TenkeyLabel42.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TenkeyLabel42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TenkeyLabel42.Location = New System.Drawing.Point(8, 132)
        Me.TenkeyLabel42.Name = "Label42"
        Me.TenkeyLabel42.Size = New System.Drawing.Size(38, 12)
        Me.TenkeyLabel42.TabIndex = 46
        Me.TenkeyLabel42.Text = "フォント"
        '
        'TenkeyGuideTypeComboBox
        '
        Me.TenkeyGuideTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TenkeyGuideTypeComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TenkeyGuideTypeComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TenkeyGuideTypeComboBox.FormattingEnabled = True
        Me.TenkeyGuideTypeComboBox.Location = New System.Drawing.Point(93, 96)
        Me.TenkeyGuideTypeComboBox.Name = "TenkeyGuideTypeComboBox"
        Me.TenkeyGuideTypeComboBox.Size = New System.Drawing.Size(133, 20)
        Me.TenkeyGuideTypeComboBox.TabIndex = 45
        '
        'TenkeyLabel40
        '
        Me.TenkeyLabel40.AutoSize = True
        Me.TenkeyLabel40.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TenkeyLabel40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TenkeyLabel40.Location = New System.Drawing.Point(10, 100)
        Me.TenkeyLabel40.Name = "Label40"
        Me.TenkeyLabel40.Size = New System.Drawing.Size(81, 12)
        Me.TenkeyLabel40.TabIndex = 44
        Me.TenkeyLabel40.Text = "ガイド文字形式"
        '
        'TenkeyEvenNumberColorButton
        '
        Me.TenkeyEvenNumberColorButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TenkeyEvenNumberColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TenkeyEvenNumberColorButton.Location = New System.Drawing.Point(93, 58)
        Me.TenkeyEvenNumberColorButton.Name = "TenkeyEvenNumberColorButton"
        Me.TenkeyEvenNumberColorButton.Size = New System.Drawing.Size(65, 32)
        Me.TenkeyEvenNumberColorButton.TabIndex = 43
        Me.TenkeyEvenNumberColorButton.Text = "選択"
        Me.TenkeyEvenNumberColorButton.UseVisualStyleBackColor = True
        '
        'TenkeyEvenNumberColorLabel
        '
        Me.TenkeyEvenNumberColorLabel.AutoSize = True
        Me.TenkeyEvenNumberColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TenkeyEvenNumberColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TenkeyEvenNumberColorLabel.Location = New System.Drawing.Point(164, 68)
        Me.TenkeyEvenNumberColorLabel.Name = "TenkeyEvenNumberColorLabel"
        Me.TenkeyEvenNumberColorLabel.Size = New System.Drawing.Size(41, 12)
        Me.TenkeyEvenNumberColorLabel.TabIndex = 42
        Me.TenkeyEvenNumberColorLabel.Text = "背景色"
        '
        'TenkeyLabel39
        '
        Me.TenkeyLabel39.AutoSize = True
        Me.TenkeyLabel39.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TenkeyLabel39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TenkeyLabel39.Location = New System.Drawing.Point(8, 68)
        Me.TenkeyLabel39.Name = "Label39"
        Me.TenkeyLabel39.Size = New System.Drawing.Size(41, 12)
        Me.TenkeyLabel39.TabIndex = 41
        Me.TenkeyLabel39.Text = "偶数色"
        '
        'TenkeyOddNumberColorButton
        '
        Me.TenkeyOddNumberColorButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TenkeyOddNumberColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TenkeyOddNumberColorButton.Location = New System.Drawing.Point(93, 20)
        Me.TenkeyOddNumberColorButton.Name = "TenkeyOddNumberColorButton"
        Me.TenkeyOddNumberColorButton.Size = New System.Drawing.Size(65, 32)
        Me.TenkeyOddNumberColorButton.TabIndex = 40
        Me.TenkeyOddNumberColorButton.Text = "選択"
        Me.TenkeyOddNumberColorButton.UseVisualStyleBackColor = True
        '
        'TenkeyOddNumberColorLabel
        '
        Me.TenkeyOddNumberColorLabel.AutoSize = True
        Me.TenkeyOddNumberColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TenkeyOddNumberColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TenkeyOddNumberColorLabel.Location = New System.Drawing.Point(164, 30)
        Me.TenkeyOddNumberColorLabel.Name = "TenkeyOddNumberColorLabel"
        Me.TenkeyOddNumberColorLabel.Size = New System.Drawing.Size(41, 12)
        Me.TenkeyOddNumberColorLabel.TabIndex = 39
        Me.TenkeyOddNumberColorLabel.Text = "背景色"
        '
        'TenkeyLabel37
        '
        Me.TenkeyLabel37.AutoSize = True
        Me.TenkeyLabel37.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TenkeyLabel37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TenkeyLabel37.Location = New System.Drawing.Point(8, 30)
        Me.TenkeyLabel37.Name = "Label37"
        Me.TenkeyLabel37.Size = New System.Drawing.Size(41, 12)
        Me.TenkeyLabel37.TabIndex = 38
        Me.TenkeyLabel37.Text = "奇数色"
        '
        'LayerTitleGroupBox6
        '
        Me.LayerTitleGroupBox6.Controls.Add(Me.LayerTitleDirectionComboBox)
        Me.LayerTitleGroupBox6.Controls.Add(Me.LayerTitleLabel31)
        Me.LayerTitleGroupBox6.Controls.Add(Me.LayerTitleForeColorButton)
        Me.LayerTitleGroupBox6.Controls.Add(Me.LayerTitleForeColorLabel)
        Me.LayerTitleGroupBox6.Controls.Add(Me.LayerTitleLabel34)
        Me.LayerTitleGroupBox6.Controls.Add(Me.LayerTitleFontButton)
        Me.LayerTitleGroupBox6.Controls.Add(Me.LayerTitleFontLabel)
        Me.LayerTitleGroupBox6.Controls.Add(Me.LayerTitleLabel36)
        Me.LayerTitleGroupBox6.Controls.Add(Me.LayerTitleVisibleCheckBox)
        Me.LayerTitleGroupBox6.ForeColor = System.Drawing.Color.Firebrick
        Me.LayerTitleGroupBox6.Location = New System.Drawing.Point(4, 922)
        Me.LayerTitleGroupBox6.Name = "GroupBox6"
        Me.LayerTitleGroupBox6.Size = New System.Drawing.Size(360, 163)
        Me.LayerTitleGroupBox6.TabIndex = 25
        Me.LayerTitleGroupBox6.TabStop = False
        Me.LayerTitleGroupBox6.Text = "レイヤータイトル"
        '
        'LayerTitleDirectionComboBox
        '
        Me.LayerTitleDirectionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LayerTitleDirectionComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LayerTitleDirectionComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LayerTitleDirectionComboBox.FormattingEnabled = True
        Me.LayerTitleDirectionComboBox.Location = New System.Drawing.Point(95, 130)
        Me.LayerTitleDirectionComboBox.Name = "LayerTitleDirectionComboBox"
        Me.LayerTitleDirectionComboBox.Size = New System.Drawing.Size(133, 20)
        Me.LayerTitleDirectionComboBox.TabIndex = 39
        '
        'LayerTitleLabel31
        '
        Me.LayerTitleLabel31.AutoSize = True
        Me.LayerTitleLabel31.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LayerTitleLabel31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LayerTitleLabel31.Location = New System.Drawing.Point(12, 134)
        Me.LayerTitleLabel31.Name = "Label31"
        Me.LayerTitleLabel31.Size = New System.Drawing.Size(53, 12)
        Me.LayerTitleLabel31.TabIndex = 38
        Me.LayerTitleLabel31.Text = "表示位置"
        '
        'LayerTitleForeColorButton
        '
        Me.LayerTitleForeColorButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LayerTitleForeColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LayerTitleForeColorButton.Location = New System.Drawing.Point(95, 92)
        Me.LayerTitleForeColorButton.Name = "LayerTitleForeColorButton"
        Me.LayerTitleForeColorButton.Size = New System.Drawing.Size(65, 32)
        Me.LayerTitleForeColorButton.TabIndex = 37
        Me.LayerTitleForeColorButton.Text = "選択"
        Me.LayerTitleForeColorButton.UseVisualStyleBackColor = True
        '
        'LayerTitleForeColorLabel
        '
        Me.LayerTitleForeColorLabel.AutoSize = True
        Me.LayerTitleForeColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LayerTitleForeColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LayerTitleForeColorLabel.Location = New System.Drawing.Point(166, 102)
        Me.LayerTitleForeColorLabel.Name = "LayerTitleForeColorLabel"
        Me.LayerTitleForeColorLabel.Size = New System.Drawing.Size(41, 12)
        Me.LayerTitleForeColorLabel.TabIndex = 36
        Me.LayerTitleForeColorLabel.Text = "背景色"
        '
        'LayerTitleLabel34
        '
        Me.LayerTitleLabel34.AutoSize = True
        Me.LayerTitleLabel34.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LayerTitleLabel34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LayerTitleLabel34.Location = New System.Drawing.Point(10, 102)
        Me.LayerTitleLabel34.Name = "Label34"
        Me.LayerTitleLabel34.Size = New System.Drawing.Size(41, 12)
        Me.LayerTitleLabel34.TabIndex = 35
        Me.LayerTitleLabel34.Text = "前景色"
        '
        'LayerTitleFontButton
        '
        Me.LayerTitleFontButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LayerTitleFontButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LayerTitleFontButton.Location = New System.Drawing.Point(95, 54)
        Me.LayerTitleFontButton.Name = "LayerTitleFontButton"
        Me.LayerTitleFontButton.Size = New System.Drawing.Size(65, 32)
        Me.LayerTitleFontButton.TabIndex = 34
        Me.LayerTitleFontButton.Text = "選択"
        Me.LayerTitleFontButton.UseVisualStyleBackColor = True
        '
        'LayerTitleFontLabel
        '
        Me.LayerTitleFontLabel.AutoSize = True
        Me.LayerTitleFontLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LayerTitleFontLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LayerTitleFontLabel.Location = New System.Drawing.Point(166, 64)
        Me.LayerTitleFontLabel.Name = "LayerTitleFontLabel"
        Me.LayerTitleFontLabel.Size = New System.Drawing.Size(41, 12)
        Me.LayerTitleFontLabel.TabIndex = 33
        Me.LayerTitleFontLabel.Text = "背景色"
        '
        'LayerTitleLabel36
        '
        Me.LayerTitleLabel36.AutoSize = True
        Me.LayerTitleLabel36.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LayerTitleLabel36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LayerTitleLabel36.Location = New System.Drawing.Point(10, 64)
        Me.LayerTitleLabel36.Name = "Label36"
        Me.LayerTitleLabel36.Size = New System.Drawing.Size(38, 12)
        Me.LayerTitleLabel36.TabIndex = 32
        Me.LayerTitleLabel36.Text = "フォント"
        '
        'LayerTitleVisibleCheckBox
        '
        Me.LayerTitleVisibleCheckBox.AutoSize = True
        Me.LayerTitleVisibleCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LayerTitleVisibleCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LayerTitleVisibleCheckBox.Location = New System.Drawing.Point(11, 27)
        Me.LayerTitleVisibleCheckBox.Name = "LayerTitleVisibleCheckBox"
        Me.LayerTitleVisibleCheckBox.Size = New System.Drawing.Size(48, 16)
        Me.LayerTitleVisibleCheckBox.TabIndex = 0
        Me.LayerTitleVisibleCheckBox.Text = "表示"
        Me.LayerTitleVisibleCheckBox.UseVisualStyleBackColor = True
        '
        'ThumbnailGroupBox5
        '
        Me.ThumbnailGroupBox5.Controls.Add(Me.CaptionDefaultKindComboBox)
        Me.ThumbnailGroupBox5.Controls.Add(Me.CaptionLabel30)
        Me.ThumbnailGroupBox5.Controls.Add(Me.CaptionForeColorButton)
        Me.ThumbnailGroupBox5.Controls.Add(Me.CaptionForeColorLabel)
        Me.ThumbnailGroupBox5.Controls.Add(Me.CaptionLabel29)
        Me.ThumbnailGroupBox5.Controls.Add(Me.CaptionBackColorButton)
        Me.ThumbnailGroupBox5.Controls.Add(Me.CaptionBackColorLabel)
        Me.ThumbnailGroupBox5.Controls.Add(Me.CaptionLabel27)
        Me.ThumbnailGroupBox5.Controls.Add(Me.CaptionFontButton)
        Me.ThumbnailGroupBox5.Controls.Add(Me.CaptionFontLabel)
        Me.ThumbnailGroupBox5.Controls.Add(Me.CaptionLabel25)
        Me.ThumbnailGroupBox5.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ThumbnailGroupBox5.ForeColor = System.Drawing.Color.Firebrick
        Me.ThumbnailGroupBox5.Location = New System.Drawing.Point(0, 747)
        Me.ThumbnailGroupBox5.Name = "GroupBox5"
        Me.ThumbnailGroupBox5.Size = New System.Drawing.Size(361, 170)
        Me.ThumbnailGroupBox5.TabIndex = 24
        Me.ThumbnailGroupBox5.TabStop = False
        Me.ThumbnailGroupBox5.Text = "ツールチップ"
        '
        'CaptionDefaultKindComboBox
        '
        Me.CaptionDefaultKindComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CaptionDefaultKindComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionDefaultKindComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionDefaultKindComboBox.FormattingEnabled = True
        Me.CaptionDefaultKindComboBox.Location = New System.Drawing.Point(96, 135)
        Me.CaptionDefaultKindComboBox.Name = "CaptionDefaultKindComboBox"
        Me.CaptionDefaultKindComboBox.Size = New System.Drawing.Size(133, 20)
        Me.CaptionDefaultKindComboBox.TabIndex = 33
        '
        'CaptionLabel30
        '
        Me.CaptionLabel30.AutoSize = True
        Me.CaptionLabel30.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel30.Location = New System.Drawing.Point(13, 139)
        Me.CaptionLabel30.Name = "Label30"
        Me.CaptionLabel30.Size = New System.Drawing.Size(53, 12)
        Me.CaptionLabel30.TabIndex = 32
        Me.CaptionLabel30.Text = "表示形式"
        '
        'CaptionForeColorButton
        '
        Me.CaptionForeColorButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionForeColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionForeColorButton.Location = New System.Drawing.Point(96, 97)
        Me.CaptionForeColorButton.Name = "CaptionForeColorButton"
        Me.CaptionForeColorButton.Size = New System.Drawing.Size(65, 32)
        Me.CaptionForeColorButton.TabIndex = 31
        Me.CaptionForeColorButton.Text = "選択"
        Me.CaptionForeColorButton.UseVisualStyleBackColor = True
        '
        'CaptionForeColorLabel
        '
        Me.CaptionForeColorLabel.AutoSize = True
        Me.CaptionForeColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionForeColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionForeColorLabel.Location = New System.Drawing.Point(167, 107)
        Me.CaptionForeColorLabel.Name = "CaptionForeColorLabel"
        Me.CaptionForeColorLabel.Size = New System.Drawing.Size(41, 12)
        Me.CaptionForeColorLabel.TabIndex = 30
        Me.CaptionForeColorLabel.Text = "背景色"
        '
        'CaptionLabel29
        '
        Me.CaptionLabel29.AutoSize = True
        Me.CaptionLabel29.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel29.Location = New System.Drawing.Point(11, 107)
        Me.CaptionLabel29.Name = "Label29"
        Me.CaptionLabel29.Size = New System.Drawing.Size(41, 12)
        Me.CaptionLabel29.TabIndex = 29
        Me.CaptionLabel29.Text = "前景色"
        '
        'CaptionBackColorButton
        '
        Me.CaptionBackColorButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionBackColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionBackColorButton.Location = New System.Drawing.Point(96, 59)
        Me.CaptionBackColorButton.Name = "CaptionBackColorButton"
        Me.CaptionBackColorButton.Size = New System.Drawing.Size(65, 32)
        Me.CaptionBackColorButton.TabIndex = 28
        Me.CaptionBackColorButton.Text = "選択"
        Me.CaptionBackColorButton.UseVisualStyleBackColor = True
        '
        'CaptionBackColorLabel
        '
        Me.CaptionBackColorLabel.AutoSize = True
        Me.CaptionBackColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionBackColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionBackColorLabel.Location = New System.Drawing.Point(167, 69)
        Me.CaptionBackColorLabel.Name = "CaptionBackColorLabel"
        Me.CaptionBackColorLabel.Size = New System.Drawing.Size(41, 12)
        Me.CaptionBackColorLabel.TabIndex = 27
        Me.CaptionBackColorLabel.Text = "背景色"
        '
        'CaptionLabel27
        '
        Me.CaptionLabel27.AutoSize = True
        Me.CaptionLabel27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel27.Location = New System.Drawing.Point(11, 69)
        Me.CaptionLabel27.Name = "Label27"
        Me.CaptionLabel27.Size = New System.Drawing.Size(41, 12)
        Me.CaptionLabel27.TabIndex = 26
        Me.CaptionLabel27.Text = "背景色"
        '
        'CaptionFontButton
        '
        Me.CaptionFontButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionFontButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionFontButton.Location = New System.Drawing.Point(96, 21)
        Me.CaptionFontButton.Name = "CaptionFontButton"
        Me.CaptionFontButton.Size = New System.Drawing.Size(65, 32)
        Me.CaptionFontButton.TabIndex = 25
        Me.CaptionFontButton.Text = "選択"
        Me.CaptionFontButton.UseVisualStyleBackColor = True
        '
        'CaptionFontLabel
        '
        Me.CaptionFontLabel.AutoSize = True
        Me.CaptionFontLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionFontLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionFontLabel.Location = New System.Drawing.Point(167, 31)
        Me.CaptionFontLabel.Name = "CaptionFontLabel"
        Me.CaptionFontLabel.Size = New System.Drawing.Size(41, 12)
        Me.CaptionFontLabel.TabIndex = 24
        Me.CaptionFontLabel.Text = "背景色"
        '
        'CaptionLabel25
        '
        Me.CaptionLabel25.AutoSize = True
        Me.CaptionLabel25.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel25.Location = New System.Drawing.Point(11, 31)
        Me.CaptionLabel25.Name = "Label25"
        Me.CaptionLabel25.Size = New System.Drawing.Size(38, 12)
        Me.CaptionLabel25.TabIndex = 23
        Me.CaptionLabel25.Text = "フォント"
        '
        'GridGroupBox4
        '
        Me.GridGroupBox4.Controls.Add(Me.GridColorButton)
        Me.GridGroupBox4.Controls.Add(Me.GridColorLabel)
        Me.GridGroupBox4.Controls.Add(Me.GridLabel23)
        Me.GridGroupBox4.Controls.Add(Me.GridVisibleCheckBox)
        Me.GridGroupBox4.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GridGroupBox4.ForeColor = System.Drawing.Color.Firebrick
        Me.GridGroupBox4.Location = New System.Drawing.Point(0, 643)
        Me.GridGroupBox4.Name = "GroupBox4"
        Me.GridGroupBox4.Size = New System.Drawing.Size(361, 98)
        Me.GridGroupBox4.TabIndex = 23
        Me.GridGroupBox4.TabStop = False
        Me.GridGroupBox4.Text = "グリッド"
        '
        'GridColorButton
        '
        Me.GridColorButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GridColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridColorButton.Location = New System.Drawing.Point(94, 51)
        Me.GridColorButton.Name = "GridColorButton"
        Me.GridColorButton.Size = New System.Drawing.Size(65, 32)
        Me.GridColorButton.TabIndex = 22
        Me.GridColorButton.Text = "選択"
        Me.GridColorButton.UseVisualStyleBackColor = True
        '
        'GridColorLabel
        '
        Me.GridColorLabel.AutoSize = True
        Me.GridColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GridColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridColorLabel.Location = New System.Drawing.Point(165, 61)
        Me.GridColorLabel.Name = "GridColorLabel"
        Me.GridColorLabel.Size = New System.Drawing.Size(41, 12)
        Me.GridColorLabel.TabIndex = 21
        Me.GridColorLabel.Text = "背景色"
        '
        'GridLabel23
        '
        Me.GridLabel23.AutoSize = True
        Me.GridLabel23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GridLabel23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridLabel23.Location = New System.Drawing.Point(9, 61)
        Me.GridLabel23.Name = "Label23"
        Me.GridLabel23.Size = New System.Drawing.Size(61, 12)
        Me.GridLabel23.TabIndex = 20
        Me.GridLabel23.Text = "グリッド線色"
        '
        'GridVisibleCheckBox
        '
        Me.GridVisibleCheckBox.AutoSize = True
        Me.GridVisibleCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GridVisibleCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GridVisibleCheckBox.Location = New System.Drawing.Point(11, 27)
        Me.GridVisibleCheckBox.Name = "GridVisibleCheckBox"
        Me.GridVisibleCheckBox.Size = New System.Drawing.Size(48, 16)
        Me.GridVisibleCheckBox.TabIndex = 0
        Me.GridVisibleCheckBox.Text = "表示"
        Me.GridVisibleCheckBox.UseVisualStyleBackColor = True
        '
        'SelectedRectColor2Button
        '
        Me.SelectedRectColor2Button.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SelectedRectColor2Button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelectedRectColor2Button.Location = New System.Drawing.Point(101, 405)
        Me.SelectedRectColor2Button.Name = "SelectedRectColor2Button"
        Me.SelectedRectColor2Button.Size = New System.Drawing.Size(65, 32)
        Me.SelectedRectColor2Button.TabIndex = 22
        Me.SelectedRectColor2Button.Text = "選択"
        Me.SelectedRectColor2Button.UseVisualStyleBackColor = True
        '
        'SelectedRectColor2Label
        '
        Me.SelectedRectColor2Label.AutoSize = True
        Me.SelectedRectColor2Label.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SelectedRectColor2Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelectedRectColor2Label.Location = New System.Drawing.Point(172, 415)
        Me.SelectedRectColor2Label.Name = "SelectedRectColor2Label"
        Me.SelectedRectColor2Label.Size = New System.Drawing.Size(41, 12)
        Me.SelectedRectColor2Label.TabIndex = 21
        Me.SelectedRectColor2Label.Text = "背景色"
        '
        'SelectedRectLabel19
        '
        Me.SelectedRectLabel19.AutoSize = True
        Me.SelectedRectLabel19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SelectedRectLabel19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelectedRectLabel19.Location = New System.Drawing.Point(5, 415)
        Me.SelectedRectLabel19.Name = "Label19"
        Me.SelectedRectLabel19.Size = New System.Drawing.Size(80, 12)
        Me.SelectedRectLabel19.TabIndex = 20
        Me.SelectedRectLabel19.Text = "選択時色その２"
        '
        'SelectedRectColor1Button
        '
        Me.SelectedRectColor1Button.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SelectedRectColor1Button.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelectedRectColor1Button.Location = New System.Drawing.Point(101, 367)
        Me.SelectedRectColor1Button.Name = "SelectedRectColor1Button"
        Me.SelectedRectColor1Button.Size = New System.Drawing.Size(65, 32)
        Me.SelectedRectColor1Button.TabIndex = 19
        Me.SelectedRectColor1Button.Text = "選択"
        Me.SelectedRectColor1Button.UseVisualStyleBackColor = True
        '
        'SelectedRectColor1Label
        '
        Me.SelectedRectColor1Label.AutoSize = True
        Me.SelectedRectColor1Label.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SelectedRectColor1Label.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelectedRectColor1Label.Location = New System.Drawing.Point(172, 377)
        Me.SelectedRectColor1Label.Name = "SelectedRectColor1Label"
        Me.SelectedRectColor1Label.Size = New System.Drawing.Size(41, 12)
        Me.SelectedRectColor1Label.TabIndex = 18
        Me.SelectedRectColor1Label.Text = "背景色"
        '
        'TipSizePixelNumericUpDown
        '
        Me.TipSizePixelNumericUpDown.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TipSizePixelNumericUpDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TipSizePixelNumericUpDown.Location = New System.Drawing.Point(101, 27)
        Me.TipSizePixelNumericUpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.TipSizePixelNumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.TipSizePixelNumericUpDown.Name = "TipSizePixelTextBox"
        Me.TipSizePixelNumericUpDown.Size = New System.Drawing.Size(37, 19)
        Me.TipSizePixelNumericUpDown.TabIndex = 17
        Me.TipSizePixelNumericUpDown.Value = New Decimal(New Integer() {64, 0, 0, 0})
        '
        'BitmapThumbnailMaxSizeNumericUpDown
        '
        Me.BitmapThumbnailMaxSizeNumericUpDown.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BitmapThumbnailMaxSizeNumericUpDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BitmapThumbnailMaxSizeNumericUpDown.Location = New System.Drawing.Point(151, 452)
        Me.BitmapThumbnailMaxSizeNumericUpDown.Maximum = New Decimal(New Integer() {2048, 0, 0, 0})
        Me.BitmapThumbnailMaxSizeNumericUpDown.Minimum = New Decimal(New Integer() {256, 0, 0, 0})
        Me.BitmapThumbnailMaxSizeNumericUpDown.Name = "BitmapThumbnailMaxSizeTextbox"
        Me.BitmapThumbnailMaxSizeNumericUpDown.Size = New System.Drawing.Size(51, 19)
        Me.BitmapThumbnailMaxSizeNumericUpDown.TabIndex = 17
        Me.BitmapThumbnailMaxSizeNumericUpDown.Value = New Decimal(New Integer() {256, 0, 0, 0})
        '
        'RenderingDepthNumericUpDown
        '
        Me.RenderingDepthNumericUpDown.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RenderingDepthNumericUpDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RenderingDepthNumericUpDown.Location = New System.Drawing.Point(101, 338)
        Me.RenderingDepthNumericUpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.RenderingDepthNumericUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.RenderingDepthNumericUpDown.Name = "RenderingDepthTextbox"
        Me.RenderingDepthNumericUpDown.Size = New System.Drawing.Size(37, 19)
        Me.RenderingDepthNumericUpDown.TabIndex = 17
        Me.RenderingDepthNumericUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TipLabel16
        '
        Me.TipLabel16.AutoSize = True
        Me.TipLabel16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TipLabel16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TipLabel16.Location = New System.Drawing.Point(5, 377)
        Me.TipLabel16.Name = "Label16"
        Me.TipLabel16.Size = New System.Drawing.Size(80, 12)
        Me.TipLabel16.TabIndex = 16
        Me.TipLabel16.Text = "選択時色その１"
        '
        'ThumbnailLabel21
        '
        Me.ThumbnailLabel21.AutoSize = True
        Me.ThumbnailLabel21.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ThumbnailLabel21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThumbnailLabel21.Location = New System.Drawing.Point(5, 454)
        Me.ThumbnailLabel21.Name = "Label21"
        Me.ThumbnailLabel21.Size = New System.Drawing.Size(131, 12)
        Me.ThumbnailLabel21.TabIndex = 16
        Me.ThumbnailLabel21.Text = "サムネイル画像最大サイズ"
        '
        'TipLabel20
        '
        Me.TipLabel20.AutoSize = True
        Me.TipLabel20.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TipLabel20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TipLabel20.Location = New System.Drawing.Point(3, 29)
        Me.TipLabel20.Name = "Label20"
        Me.TipLabel20.Size = New System.Drawing.Size(83, 12)
        Me.TipLabel20.TabIndex = 16
        Me.TipLabel20.Text = "基準チップサイズ"
        '
        'RenderLabel15
        '
        Me.RenderLabel15.AutoSize = True
        Me.RenderLabel15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RenderLabel15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RenderLabel15.Location = New System.Drawing.Point(5, 340)
        Me.RenderLabel15.Name = "Label15"
        Me.RenderLabel15.Size = New System.Drawing.Size(65, 12)
        Me.RenderLabel15.TabIndex = 16
        Me.RenderLabel15.Text = "描画階層数"
        '
        'RenderLabel14
        '
        Me.RenderLabel14.AutoSize = True
        Me.RenderLabel14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RenderLabel14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RenderLabel14.Location = New System.Drawing.Point(3, 302)
        Me.RenderLabel14.Name = "Label14"
        Me.RenderLabel14.Size = New System.Drawing.Size(54, 12)
        Me.RenderLabel14.TabIndex = 15
        Me.RenderLabel14.Text = "フォグ深度"
        '
        'FogDensityBar
        '
        Me.FogDensityBar.Location = New System.Drawing.Point(138, 287)
        Me.FogDensityBar.Maximum = 63
        Me.FogDensityBar.Name = "FogDensityBar"
        Me.FogDensityBar.Size = New System.Drawing.Size(222, 45)
        Me.FogDensityBar.TabIndex = 14
        Me.FogDensityBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.FogDensityBar.Value = 15
        '
        'RenderLabel13
        '
        Me.RenderLabel13.AutoSize = True
        Me.RenderLabel13.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RenderLabel13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RenderLabel13.Location = New System.Drawing.Point(3, 251)
        Me.RenderLabel13.Name = "Label13"
        Me.RenderLabel13.Size = New System.Drawing.Size(86, 11)
        Me.RenderLabel13.TabIndex = 13
        Me.RenderLabel13.Text = "パース中心縦位置"
        '
        'PerspectiveYRatioBar
        '
        Me.PerspectiveYRatioBar.Location = New System.Drawing.Point(138, 236)
        Me.PerspectiveYRatioBar.Maximum = 19
        Me.PerspectiveYRatioBar.Minimum = 1
        Me.PerspectiveYRatioBar.Name = "PerspectiveYRatioBar"
        Me.PerspectiveYRatioBar.Size = New System.Drawing.Size(222, 45)
        Me.PerspectiveYRatioBar.TabIndex = 12
        Me.PerspectiveYRatioBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.PerspectiveYRatioBar.Value = 10
        '
        'RenderLabel12
        '
        Me.RenderLabel12.AutoSize = True
        Me.RenderLabel12.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RenderLabel12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RenderLabel12.Location = New System.Drawing.Point(3, 210)
        Me.RenderLabel12.Name = "Label12"
        Me.RenderLabel12.Size = New System.Drawing.Size(86, 11)
        Me.RenderLabel12.TabIndex = 11
        Me.RenderLabel12.Text = "パース中心横位置"
        '
        'PerspectiveXRatioBar
        '
        Me.PerspectiveXRatioBar.Location = New System.Drawing.Point(138, 195)
        Me.PerspectiveXRatioBar.Maximum = 19
        Me.PerspectiveXRatioBar.Minimum = 1
        Me.PerspectiveXRatioBar.Name = "PerspectiveXRatioBar"
        Me.PerspectiveXRatioBar.Size = New System.Drawing.Size(222, 45)
        Me.PerspectiveXRatioBar.TabIndex = 10
        Me.PerspectiveXRatioBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.PerspectiveXRatioBar.Value = 10
        '
        'RenderLabel11
        '
        Me.RenderLabel11.AutoSize = True
        Me.RenderLabel11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RenderLabel11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RenderLabel11.Location = New System.Drawing.Point(3, 170)
        Me.RenderLabel11.Name = "Label11"
        Me.RenderLabel11.Size = New System.Drawing.Size(58, 12)
        Me.RenderLabel11.TabIndex = 9
        Me.RenderLabel11.Text = "パース強度"
        '
        'PerspectivePowerBar
        '
        Me.PerspectivePowerBar.Location = New System.Drawing.Point(138, 155)
        Me.PerspectivePowerBar.Maximum = 40
        Me.PerspectivePowerBar.Minimum = 1
        Me.PerspectivePowerBar.Name = "PerspectivePowerBar"
        Me.PerspectivePowerBar.Size = New System.Drawing.Size(222, 45)
        Me.PerspectivePowerBar.TabIndex = 8
        Me.PerspectivePowerBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.PerspectivePowerBar.Value = 5
        '
        'RenderLabel10
        '
        Me.RenderLabel10.AutoSize = True
        Me.RenderLabel10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RenderLabel10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RenderLabel10.Location = New System.Drawing.Point(3, 66)
        Me.RenderLabel10.Name = "Label10"
        Me.RenderLabel10.Size = New System.Drawing.Size(54, 12)
        Me.RenderLabel10.TabIndex = 7
        Me.RenderLabel10.Text = "チップ間隔"
        '
        'IconMerginPixelBar
        '
        Me.IconMerginPixelBar.Location = New System.Drawing.Point(138, 51)
        Me.IconMerginPixelBar.Maximum = 50
        Me.IconMerginPixelBar.Name = "IconMerginPixelBar"
        Me.IconMerginPixelBar.Size = New System.Drawing.Size(223, 45)
        Me.IconMerginPixelBar.TabIndex = 6
        Me.IconMerginPixelBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.IconMerginPixelBar.Value = 5
        '
        'RenderLabel9
        '
        Me.RenderLabel9.AutoSize = True
        Me.RenderLabel9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RenderLabel9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RenderLabel9.Location = New System.Drawing.Point(4, 117)
        Me.RenderLabel9.Name = "Label9"
        Me.RenderLabel9.Size = New System.Drawing.Size(62, 12)
        Me.RenderLabel9.TabIndex = 5
        Me.RenderLabel9.Text = "奥行き間隔"
        '
        'TipSpanZBar
        '
        Me.TipSpanZBar.Location = New System.Drawing.Point(138, 102)
        Me.TipSpanZBar.Maximum = 30
        Me.TipSpanZBar.Minimum = 1
        Me.TipSpanZBar.Name = "TipSpanZBar"
        Me.TipSpanZBar.Size = New System.Drawing.Size(223, 45)
        Me.TipSpanZBar.TabIndex = 4
        Me.TipSpanZBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TipSpanZBar.Value = 10
        '
        'BackGroundGroupBox
        '
        Me.BackGroundGroupBox.Controls.Add(Me.BackGroundOpacityLabel)
        Me.BackGroundGroupBox.Controls.Add(Me.BackGroundSizeYLabel)
        Me.BackGroundGroupBox.Controls.Add(Me.BackGroundSizeXLabel)
        Me.BackGroundGroupBox.Controls.Add(Me.BackGroundPictureFileNameTextBox)
        Me.BackGroundGroupBox.Controls.Add(Me.BackGroundBackColorButton)
        Me.BackGroundGroupBox.Controls.Add(Me.BackGroundPictureFileNameButton)
        Me.BackGroundGroupBox.Controls.Add(Me.BackGroundBackColorLabel)
        Me.BackGroundGroupBox.Controls.Add(Me.BackGroundPictureFileNameLabel)
        Me.BackGroundGroupBox.Controls.Add(Me.BackGroundSizeLabel)
        Me.BackGroundGroupBox.Controls.Add(Me.BackGroundUseScreenshotCheckBox)
        Me.BackGroundGroupBox.Controls.Add(Me.ExtendLabel57)
        Me.BackGroundGroupBox.Controls.Add(Me.ExtendLabel53)
        Me.BackGroundGroupBox.Controls.Add(Me.ExtendLabel47)
        Me.BackGroundGroupBox.Controls.Add(Me.ExtendLabel55)
        Me.BackGroundGroupBox.Controls.Add(Me.BackGroundOpacityCaptionLabel)
        Me.BackGroundGroupBox.Controls.Add(Me.ExtendLabel50)
        Me.BackGroundGroupBox.Controls.Add(Me.ExtendLabel45)
        Me.BackGroundGroupBox.Controls.Add(Me.BackGroundSizeXCaptionLabel)
        Me.BackGroundGroupBox.Controls.Add(Me.BackGroundSizeYCaptionLabel)
        Me.BackGroundGroupBox.Controls.Add(Me.BackGroundOpacityBar)
        Me.BackGroundGroupBox.Controls.Add(Me.BackGroundSizeYBar)
        Me.BackGroundGroupBox.Controls.Add(Me.BackGroundSizeXBar)
        Me.BackGroundGroupBox.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackGroundGroupBox.ForeColor = System.Drawing.Color.Firebrick
        Me.BackGroundGroupBox.Location = New System.Drawing.Point(7, 308)
        Me.BackGroundGroupBox.Name = "GroupBox2"
        Me.BackGroundGroupBox.Size = New System.Drawing.Size(375, 256)
        Me.BackGroundGroupBox.TabIndex = 1
        Me.BackGroundGroupBox.TabStop = False
        Me.BackGroundGroupBox.Text = "ランチャーデザイン"
        '
        'BackGroundOpacityLabel
        '
        Me.BackGroundOpacityLabel.AutoSize = True
        Me.BackGroundOpacityLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackGroundOpacityLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackGroundOpacityLabel.Location = New System.Drawing.Point(93, 113)
        Me.BackGroundOpacityLabel.Name = "BackGroundOpacityLabel"
        Me.BackGroundOpacityLabel.Size = New System.Drawing.Size(34, 15)
        Me.BackGroundOpacityLabel.TabIndex = 8
        Me.BackGroundOpacityLabel.Text = "1.00"
        '
        'BackGroundSizeYLabel
        '
        Me.BackGroundSizeYLabel.AutoSize = True
        Me.BackGroundSizeYLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackGroundSizeYLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackGroundSizeYLabel.Location = New System.Drawing.Point(101, 72)
        Me.BackGroundSizeYLabel.Name = "BackGroundSizeYLabel"
        Me.BackGroundSizeYLabel.Size = New System.Drawing.Size(26, 15)
        Me.BackGroundSizeYLabel.TabIndex = 7
        Me.BackGroundSizeYLabel.Text = "1.0"
        '
        'BackGroundSizeXLabel
        '
        Me.BackGroundSizeXLabel.AutoSize = True
        Me.BackGroundSizeXLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackGroundSizeXLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackGroundSizeXLabel.Location = New System.Drawing.Point(102, 30)
        Me.BackGroundSizeXLabel.Name = "BackGroundSizeXLabel"
        Me.BackGroundSizeXLabel.Size = New System.Drawing.Size(26, 15)
        Me.BackGroundSizeXLabel.TabIndex = 6
        Me.BackGroundSizeXLabel.Text = "1.0"
        '
        'BackGroundPictureFileNameTextBox
        '
        Me.BackGroundPictureFileNameTextBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackGroundPictureFileNameTextBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackGroundPictureFileNameTextBox.Location = New System.Drawing.Point(62, 218)
        Me.BackGroundPictureFileNameTextBox.Name = "BackGroundPictureFileNameTextBox"
        Me.BackGroundPictureFileNameTextBox.Size = New System.Drawing.Size(273, 19)
        Me.BackGroundPictureFileNameTextBox.TabIndex = 5
        '
        'BackGroundBackColorButton
        '
        Me.BackGroundBackColorButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackGroundBackColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackGroundBackColorButton.Location = New System.Drawing.Point(62, 149)
        Me.BackGroundBackColorButton.Name = "BackGroundBackColorButon"
        Me.BackGroundBackColorButton.Size = New System.Drawing.Size(65, 32)
        Me.BackGroundBackColorButton.TabIndex = 4
        Me.BackGroundBackColorButton.Text = "選択"
        Me.BackGroundBackColorButton.UseVisualStyleBackColor = True
        '
        'BackGroundPictureFileNameButton
        '
        Me.BackGroundPictureFileNameButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackGroundPictureFileNameButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackGroundPictureFileNameButton.Location = New System.Drawing.Point(338, 216)
        Me.BackGroundPictureFileNameButton.Name = "BackGroundPictureFileNameButton"
        Me.BackGroundPictureFileNameButton.Size = New System.Drawing.Size(31, 21)
        Me.BackGroundPictureFileNameButton.TabIndex = 4
        Me.BackGroundPictureFileNameButton.Text = "..."
        Me.BackGroundPictureFileNameButton.UseVisualStyleBackColor = True
        '
        'BackGroundBackColorLabel
        '
        Me.BackGroundBackColorLabel.AutoSize = True
        Me.BackGroundBackColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackGroundBackColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackGroundBackColorLabel.Location = New System.Drawing.Point(133, 159)
        Me.BackGroundBackColorLabel.Name = "BackGroundBackColorLabel"
        Me.BackGroundBackColorLabel.Size = New System.Drawing.Size(41, 12)
        Me.BackGroundBackColorLabel.TabIndex = 3
        Me.BackGroundBackColorLabel.Text = "背景色"
        '
        'BackGroundPictureFileNameLabel
        '
        Me.BackGroundPictureFileNameLabel.AutoSize = True
        Me.BackGroundPictureFileNameLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackGroundPictureFileNameLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackGroundPictureFileNameLabel.Location = New System.Drawing.Point(3, 221)
        Me.BackGroundPictureFileNameLabel.Name = "Label8"
        Me.BackGroundPictureFileNameLabel.Size = New System.Drawing.Size(53, 12)
        Me.BackGroundPictureFileNameLabel.TabIndex = 3
        Me.BackGroundPictureFileNameLabel.Text = "背景画像"
        '
        'BackGroundSizeLabel
        '
        Me.BackGroundSizeLabel.AutoSize = True
        Me.BackGroundSizeLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackGroundSizeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackGroundSizeLabel.Location = New System.Drawing.Point(3, 159)
        Me.BackGroundSizeLabel.Name = "Label6"
        Me.BackGroundSizeLabel.Size = New System.Drawing.Size(41, 12)
        Me.BackGroundSizeLabel.TabIndex = 3
        Me.BackGroundSizeLabel.Text = "背景色"
        '
        'BackGroundUseScreenshotCheckBox
        '
        Me.BackGroundUseScreenshotCheckBox.AutoSize = True
        Me.BackGroundUseScreenshotCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackGroundUseScreenshotCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackGroundUseScreenshotCheckBox.Location = New System.Drawing.Point(5, 190)
        Me.BackGroundUseScreenshotCheckBox.Name = "BackGroundUseScreenshotCheckBox"
        Me.BackGroundUseScreenshotCheckBox.Size = New System.Drawing.Size(197, 16)
        Me.BackGroundUseScreenshotCheckBox.TabIndex = 2
        Me.BackGroundUseScreenshotCheckBox.Text = "スクリーンショットによる背景擬似透過"
        Me.BackGroundUseScreenshotCheckBox.UseVisualStyleBackColor = True
        '
        'ExtendLabel57
        '
        Me.ExtendLabel57.AutoSize = True
        Me.ExtendLabel57.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel57.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel57.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel57.Location = New System.Drawing.Point(355, 114)
        Me.ExtendLabel57.Name = "Label57"
        Me.ExtendLabel57.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel57.TabIndex = 5
        Me.ExtendLabel57.Text = "不"
        '
        'ExtendLabel53
        '
        Me.ExtendLabel53.AutoSize = True
        Me.ExtendLabel53.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel53.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel53.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel53.Location = New System.Drawing.Point(355, 74)
        Me.ExtendLabel53.Name = "Label53"
        Me.ExtendLabel53.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel53.TabIndex = 5
        Me.ExtendLabel53.Text = "大"
        '
        'ExtendLabel47
        '
        Me.ExtendLabel47.AutoSize = True
        Me.ExtendLabel47.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel47.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel47.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel47.Location = New System.Drawing.Point(355, 32)
        Me.ExtendLabel47.Name = "Label47"
        Me.ExtendLabel47.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel47.TabIndex = 5
        Me.ExtendLabel47.Text = "大"
        '
        'ExtendLabel55
        '
        Me.ExtendLabel55.AutoSize = True
        Me.ExtendLabel55.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel55.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel55.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel55.Location = New System.Drawing.Point(126, 114)
        Me.ExtendLabel55.Name = "Label55"
        Me.ExtendLabel55.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel55.TabIndex = 5
        Me.ExtendLabel55.Text = "透"
        '
        'BackGroundOpacityCaptionLabel
        '
        Me.BackGroundOpacityCaptionLabel.AutoSize = True
        Me.BackGroundOpacityCaptionLabel.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackGroundOpacityCaptionLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackGroundOpacityCaptionLabel.Location = New System.Drawing.Point(3, 116)
        Me.BackGroundOpacityCaptionLabel.Name = "Label5"
        Me.BackGroundOpacityCaptionLabel.Size = New System.Drawing.Size(90, 11)
        Me.BackGroundOpacityCaptionLabel.TabIndex = 3
        Me.BackGroundOpacityCaptionLabel.Text = "ランチャー不透明度"
        '
        'ExtendLabel50
        '
        Me.ExtendLabel50.AutoSize = True
        Me.ExtendLabel50.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel50.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel50.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel50.Location = New System.Drawing.Point(126, 74)
        Me.ExtendLabel50.Name = "Label50"
        Me.ExtendLabel50.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel50.TabIndex = 5
        Me.ExtendLabel50.Text = "小"
        '
        'ExtendLabel45
        '
        Me.ExtendLabel45.AutoSize = True
        Me.ExtendLabel45.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel45.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel45.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel45.Location = New System.Drawing.Point(126, 32)
        Me.ExtendLabel45.Name = "Label45"
        Me.ExtendLabel45.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel45.TabIndex = 5
        Me.ExtendLabel45.Text = "小"
        '
        'BackGroundSizeXCaptionLabel
        '
        Me.BackGroundSizeXCaptionLabel.AutoSize = True
        Me.BackGroundSizeXCaptionLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackGroundSizeXCaptionLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackGroundSizeXCaptionLabel.Location = New System.Drawing.Point(4, 75)
        Me.BackGroundSizeXCaptionLabel.Name = "Label4"
        Me.BackGroundSizeXCaptionLabel.Size = New System.Drawing.Size(90, 12)
        Me.BackGroundSizeXCaptionLabel.TabIndex = 3
        Me.BackGroundSizeXCaptionLabel.Text = "ランチャー縦サイズ"
        '
        'BackGroundSizeYCaptionLabel
        '
        Me.BackGroundSizeYCaptionLabel.AutoSize = True
        Me.BackGroundSizeYCaptionLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackGroundSizeYCaptionLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackGroundSizeYCaptionLabel.Location = New System.Drawing.Point(4, 33)
        Me.BackGroundSizeYCaptionLabel.Name = "Label3"
        Me.BackGroundSizeYCaptionLabel.Size = New System.Drawing.Size(90, 12)
        Me.BackGroundSizeYCaptionLabel.TabIndex = 3
        Me.BackGroundSizeYCaptionLabel.Text = "ランチャー横サイズ"
        '
        'BackGroundOpacityBar
        '
        Me.BackGroundOpacityBar.Location = New System.Drawing.Point(144, 100)
        Me.BackGroundOpacityBar.Maximum = 50
        Me.BackGroundOpacityBar.Minimum = 1
        Me.BackGroundOpacityBar.Name = "BackGroundOpacityBar"
        Me.BackGroundOpacityBar.Size = New System.Drawing.Size(214, 45)
        Me.BackGroundOpacityBar.TabIndex = 2
        Me.BackGroundOpacityBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.BackGroundOpacityBar.Value = 10
        '
        'BackGroundSizeYBar
        '
        Me.BackGroundSizeYBar.Location = New System.Drawing.Point(144, 60)
        Me.BackGroundSizeYBar.Minimum = 1
        Me.BackGroundSizeYBar.Name = "BackGroundSizeYBar"
        Me.BackGroundSizeYBar.Size = New System.Drawing.Size(214, 45)
        Me.BackGroundSizeYBar.TabIndex = 2
        Me.BackGroundSizeYBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.BackGroundSizeYBar.Value = 10
        '
        'BackGroundSizeXBar
        '
        Me.BackGroundSizeXBar.Location = New System.Drawing.Point(144, 18)
        Me.BackGroundSizeXBar.Minimum = 1
        Me.BackGroundSizeXBar.Name = "BackGroundSizeXBar"
        Me.BackGroundSizeXBar.Size = New System.Drawing.Size(214, 45)
        Me.BackGroundSizeXBar.TabIndex = 2
        Me.BackGroundSizeXBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.BackGroundSizeXBar.Value = 10
        '
        'MouseGroupBox
        '
        Me.MouseGroupBox.Controls.Add(Me.MouseWheelZoomLabel)
        Me.MouseGroupBox.Controls.Add(Me.MouseWheelLabel77)
        Me.MouseGroupBox.Controls.Add(Me.MouseWheelZoomBar)
        Me.MouseGroupBox.Controls.Add(Me.MouseWheelLabel78)
        Me.MouseGroupBox.Controls.Add(Me.MouseWheelLabel79)
        Me.MouseGroupBox.Controls.Add(Me.MouseMoveYLabel)
        Me.MouseGroupBox.Controls.Add(Me.MouseMoveXLabel)
        Me.MouseGroupBox.Controls.Add(Me.KeepLastLayerCheckBox)
        Me.MouseGroupBox.Controls.Add(Me.MouseRestoreAxisCheckBox)
        Me.MouseGroupBox.Controls.Add(Me.MouseInvertedWheelCheckBox)
        Me.MouseGroupBox.Controls.Add(Me.MouseInvertedYCheckBox)
        Me.MouseGroupBox.Controls.Add(Me.MouseInvertedXCheckBox)
        Me.MouseGroupBox.Controls.Add(Me.MouseLabel2)
        Me.MouseGroupBox.Controls.Add(Me.MouseLabel1)
        Me.MouseGroupBox.Controls.Add(Me.MouseMoveYBar)
        Me.MouseGroupBox.Controls.Add(Me.MouseMoveXBar)
        Me.MouseGroupBox.Controls.Add(Me.ExtendLabel43)
        Me.MouseGroupBox.Controls.Add(Me.ExtendLabel41)
        Me.MouseGroupBox.Controls.Add(Me.ExtendLabel38)
        Me.MouseGroupBox.Controls.Add(Me.ExtendLabel35)
        Me.MouseGroupBox.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MouseGroupBox.ForeColor = System.Drawing.Color.Firebrick
        Me.MouseGroupBox.Location = New System.Drawing.Point(7, 11)
        Me.MouseGroupBox.Name = "GroupBox1"
        Me.MouseGroupBox.Size = New System.Drawing.Size(375, 291)
        Me.MouseGroupBox.TabIndex = 0
        Me.MouseGroupBox.TabStop = False
        Me.MouseGroupBox.Text = "コントロール"
        '
        'MouseMoveYLabel
        '
        Me.MouseMoveYLabel.AutoSize = True
        Me.MouseMoveYLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MouseMoveYLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MouseMoveYLabel.Location = New System.Drawing.Point(92, 83)
        Me.MouseMoveYLabel.Name = "MouseMoveYLabel"
        Me.MouseMoveYLabel.Size = New System.Drawing.Size(26, 15)
        Me.MouseMoveYLabel.TabIndex = 4
        Me.MouseMoveYLabel.Text = "1.0"
        '
        'MouseMoveXLabel
        '
        Me.MouseMoveXLabel.AutoSize = True
        Me.MouseMoveXLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MouseMoveXLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MouseMoveXLabel.Location = New System.Drawing.Point(92, 36)
        Me.MouseMoveXLabel.Name = "MouseMoveXLabel"
        Me.MouseMoveXLabel.Size = New System.Drawing.Size(26, 15)
        Me.MouseMoveXLabel.TabIndex = 3
        Me.MouseMoveXLabel.Text = "1.0"
        '
        'KeepLastLayerCheckBox
        '
        Me.KeepLastLayerCheckBox.AutoSize = True
        Me.KeepLastLayerCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.KeepLastLayerCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KeepLastLayerCheckBox.Location = New System.Drawing.Point(8, 269)
        Me.KeepLastLayerCheckBox.Name = "KeepLastLayerCheckBox"
        Me.KeepLastLayerCheckBox.Size = New System.Drawing.Size(202, 16)
        Me.KeepLastLayerCheckBox.TabIndex = 2
        Me.KeepLastLayerCheckBox.Text = "表示時、初期表示位置に移動しない"
        Me.KeepLastLayerCheckBox.UseVisualStyleBackColor = True
        '
        'MouseRestoreAxisCheckBox
        '
        Me.MouseRestoreAxisCheckBox.AutoSize = True
        Me.MouseRestoreAxisCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MouseRestoreAxisCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MouseRestoreAxisCheckBox.Location = New System.Drawing.Point(7, 244)
        Me.MouseRestoreAxisCheckBox.Name = "MouseRestoreAxisCheckBox"
        Me.MouseRestoreAxisCheckBox.Size = New System.Drawing.Size(212, 16)
        Me.MouseRestoreAxisCheckBox.TabIndex = 2
        Me.MouseRestoreAxisCheckBox.Text = "ランチャーを閉じた時にマウス位置を復元"
        Me.MouseRestoreAxisCheckBox.UseVisualStyleBackColor = True
        '
        'MouseInvertedWheelCheckBox
        '
        Me.MouseInvertedWheelCheckBox.AutoSize = True
        Me.MouseInvertedWheelCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MouseInvertedWheelCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MouseInvertedWheelCheckBox.Location = New System.Drawing.Point(7, 211)
        Me.MouseInvertedWheelCheckBox.Name = "MouseInvertedWheelCheckBox"
        Me.MouseInvertedWheelCheckBox.Size = New System.Drawing.Size(162, 16)
        Me.MouseInvertedWheelCheckBox.TabIndex = 2
        Me.MouseInvertedWheelCheckBox.Text = "マウスホイール拡大縮小反転"
        Me.MouseInvertedWheelCheckBox.UseVisualStyleBackColor = True
        '
        'MouseInvertedYCheckBox
        '
        Me.MouseInvertedYCheckBox.AutoSize = True
        Me.MouseInvertedYCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MouseInvertedYCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MouseInvertedYCheckBox.Location = New System.Drawing.Point(7, 186)
        Me.MouseInvertedYCheckBox.Name = "MouseInvertedYCheckBox"
        Me.MouseInvertedYCheckBox.Size = New System.Drawing.Size(111, 16)
        Me.MouseInvertedYCheckBox.TabIndex = 2
        Me.MouseInvertedYCheckBox.Text = "マウス縦移動反転"
        Me.MouseInvertedYCheckBox.UseVisualStyleBackColor = True
        '
        'MouseInvertedXCheckBox
        '
        Me.MouseInvertedXCheckBox.AutoSize = True
        Me.MouseInvertedXCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MouseInvertedXCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MouseInvertedXCheckBox.Location = New System.Drawing.Point(7, 161)
        Me.MouseInvertedXCheckBox.Name = "MouseInvertedXCheckBox"
        Me.MouseInvertedXCheckBox.Size = New System.Drawing.Size(111, 16)
        Me.MouseInvertedXCheckBox.TabIndex = 2
        Me.MouseInvertedXCheckBox.Text = "マウス横移動反転"
        Me.MouseInvertedXCheckBox.UseVisualStyleBackColor = True
        '
        'MouseLabel2
        '
        Me.MouseLabel2.AutoSize = True
        Me.MouseLabel2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MouseLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MouseLabel2.Location = New System.Drawing.Point(6, 83)
        Me.MouseLabel2.Name = "Label2"
        Me.MouseLabel2.Size = New System.Drawing.Size(80, 12)
        Me.MouseLabel2.TabIndex = 1
        Me.MouseLabel2.Text = "マウス縦移動量"
        '
        'MouseLabel1
        '
        Me.MouseLabel1.AutoSize = True
        Me.MouseLabel1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MouseLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MouseLabel1.Location = New System.Drawing.Point(6, 39)
        Me.MouseLabel1.Name = "Label1"
        Me.MouseLabel1.Size = New System.Drawing.Size(80, 12)
        Me.MouseLabel1.TabIndex = 1
        Me.MouseLabel1.Text = "マウス横移動量"
        '
        'MouseMoveYBar
        '
        Me.MouseMoveYBar.Location = New System.Drawing.Point(135, 71)
        Me.MouseMoveYBar.Maximum = 30
        Me.MouseMoveYBar.Minimum = 1
        Me.MouseMoveYBar.Name = "MouseMoveYBar"
        Me.MouseMoveYBar.Size = New System.Drawing.Size(223, 45)
        Me.MouseMoveYBar.TabIndex = 0
        Me.MouseMoveYBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.MouseMoveYBar.Value = 10
        '
        'MouseMoveXBar
        '
        Me.MouseMoveXBar.Location = New System.Drawing.Point(135, 25)
        Me.MouseMoveXBar.Maximum = 30
        Me.MouseMoveXBar.Minimum = 1
        Me.MouseMoveXBar.Name = "MouseMoveXBar"
        Me.MouseMoveXBar.Size = New System.Drawing.Size(223, 45)
        Me.MouseMoveXBar.TabIndex = 0
        Me.MouseMoveXBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.MouseMoveXBar.Value = 10
        '
        'ExtendLabel43
        '
        Me.ExtendLabel43.AutoSize = True
        Me.ExtendLabel43.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel43.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel43.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel43.Location = New System.Drawing.Point(355, 85)
        Me.ExtendLabel43.Name = "Label43"
        Me.ExtendLabel43.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel43.TabIndex = 5
        Me.ExtendLabel43.Text = "速"
        '
        'ExtendLabel41
        '
        Me.ExtendLabel41.AutoSize = True
        Me.ExtendLabel41.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel41.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel41.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel41.Location = New System.Drawing.Point(118, 85)
        Me.ExtendLabel41.Name = "Label41"
        Me.ExtendLabel41.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel41.TabIndex = 5
        Me.ExtendLabel41.Text = "遅"
        '
        'ExtendLabel38
        '
        Me.ExtendLabel38.AutoSize = True
        Me.ExtendLabel38.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel38.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel38.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel38.Location = New System.Drawing.Point(355, 39)
        Me.ExtendLabel38.Name = "Label38"
        Me.ExtendLabel38.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel38.TabIndex = 5
        Me.ExtendLabel38.Text = "速"
        '
        'ExtendLabel35
        '
        Me.ExtendLabel35.AutoSize = True
        Me.ExtendLabel35.BackColor = System.Drawing.Color.Transparent
        Me.ExtendLabel35.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtendLabel35.ForeColor = System.Drawing.Color.DarkCyan
        Me.ExtendLabel35.Location = New System.Drawing.Point(118, 39)
        Me.ExtendLabel35.Name = "Label35"
        Me.ExtendLabel35.Size = New System.Drawing.Size(20, 13)
        Me.ExtendLabel35.TabIndex = 5
        Me.ExtendLabel35.Text = "遅"
        '
        'FilePicker
        '
        Me.FilePicker.FileName = "OpenFileDialog1"
        '
        'CancelCloseButton
        '
        Me.CancelCloseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CancelCloseButton.Location = New System.Drawing.Point(308, 648)
        Me.CancelCloseButton.Name = "CancelCloseButton"
        Me.CancelCloseButton.Size = New System.Drawing.Size(88, 33)
        Me.CancelCloseButton.TabIndex = 1
        Me.CancelCloseButton.Text = "ｷｬﾝｾﾙ"
        Me.CancelCloseButton.UseVisualStyleBackColor = True
        '
        'OKButton
        '
        Me.OKButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.OKButton.Location = New System.Drawing.Point(214, 648)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(88, 33)
        Me.OKButton.TabIndex = 1
        Me.OKButton.Text = "OK"
        Me.OKButton.UseVisualStyleBackColor = True
        '
        'RestoreDefaultButton
        '
        Me.RestoreDefaultButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RestoreDefaultButton.Location = New System.Drawing.Point(5, 648)
        Me.RestoreDefaultButton.Name = "RestoreDefaultButton"
        Me.RestoreDefaultButton.Size = New System.Drawing.Size(88, 33)
        Me.RestoreDefaultButton.TabIndex = 1
        Me.RestoreDefaultButton.Text = "既定値に戻す"
        Me.RestoreDefaultButton.UseVisualStyleBackColor = True
        '
        'MouseWheelZoomLabel
        '
        Me.MouseWheelZoomLabel.AutoSize = True
        Me.MouseWheelZoomLabel.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MouseWheelZoomLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MouseWheelZoomLabel.Location = New System.Drawing.Point(84, 124)
        Me.MouseWheelZoomLabel.Name = "MouseWheelZoomLabel"
        Me.MouseWheelZoomLabel.Size = New System.Drawing.Size(34, 15)
        Me.MouseWheelZoomLabel.TabIndex = 8
        Me.MouseWheelZoomLabel.Text = "1.00"
        '
        'MouseWheelLabel77
        '
        Me.MouseWheelLabel77.AutoSize = True
        Me.MouseWheelLabel77.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MouseWheelLabel77.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MouseWheelLabel77.Location = New System.Drawing.Point(6, 127)
        Me.MouseWheelLabel77.Name = "Label77"
        Me.MouseWheelLabel77.Size = New System.Drawing.Size(75, 12)
        Me.MouseWheelLabel77.TabIndex = 7
        Me.MouseWheelLabel77.Text = "ﾎｲｰﾙｽﾞｰﾑ量"
        '
        'MouseWheelZoomBar
        '
        Me.MouseWheelZoomBar.Location = New System.Drawing.Point(135, 112)
        Me.MouseWheelZoomBar.Maximum = 16
        Me.MouseWheelZoomBar.Minimum = 1
        Me.MouseWheelZoomBar.Name = "MouseWheelZoomBar"
        Me.MouseWheelZoomBar.Size = New System.Drawing.Size(223, 45)
        Me.MouseWheelZoomBar.TabIndex = 6
        Me.MouseWheelZoomBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.MouseWheelZoomBar.Value = 10
        '
        'MouseWheelLabel78
        '
        Me.MouseWheelLabel78.AutoSize = True
        Me.MouseWheelLabel78.BackColor = System.Drawing.Color.Transparent
        Me.MouseWheelLabel78.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MouseWheelLabel78.ForeColor = System.Drawing.Color.DarkCyan
        Me.MouseWheelLabel78.Location = New System.Drawing.Point(355, 126)
        Me.MouseWheelLabel78.Name = "Label78"
        Me.MouseWheelLabel78.Size = New System.Drawing.Size(20, 13)
        Me.MouseWheelLabel78.TabIndex = 10
        Me.MouseWheelLabel78.Text = "大"
        '
        'MouseWheelLabel79
        '
        Me.MouseWheelLabel79.AutoSize = True
        Me.MouseWheelLabel79.BackColor = System.Drawing.Color.Transparent
        Me.MouseWheelLabel79.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.MouseWheelLabel79.ForeColor = System.Drawing.Color.DarkCyan
        Me.MouseWheelLabel79.Location = New System.Drawing.Point(118, 126)
        Me.MouseWheelLabel79.Name = "Label79"
        Me.MouseWheelLabel79.Size = New System.Drawing.Size(20, 13)
        Me.MouseWheelLabel79.TabIndex = 9
        Me.MouseWheelLabel79.Text = "小"
        '
        'SettingsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(404, 690)
        Me.Controls.Add(Me.RestoreDefaultButton)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.CancelCloseButton)
        Me.Controls.Add(Me.MainPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConfigGeneralParameter"
        Me.ShowInTaskbar = False
        Me.Text = "全体設定"
        Me.MainPanel.ResumeLayout(False)
        Me.TriggerGroupBox11.ResumeLayout(False)
        Me.TriggerGroupBox11.PerformLayout()
        Me.RenderGroupBox.ResumeLayout(False)
        Me.RenderGroupBox.PerformLayout()
        CType(Me.AnimationEffectSpeedRateBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ExtendFolderGroupBox12.ResumeLayout(False)
        Me.ExtendFolderGroupBox12.PerformLayout()
        Me.GuidanceGroupBox10.ResumeLayout(False)
        Me.GuidanceGroupBox10.PerformLayout()
        Me.RadarGroupBox9.ResumeLayout(False)
        Me.RadarGroupBox9.PerformLayout()
        CType(Me.RadarWidthPixelNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CaptionGroupBox8.ResumeLayout(False)
        Me.CaptionGroupBox8.PerformLayout()
        Me.TenkeyGroupBox7.ResumeLayout(False)
        Me.TenkeyGroupBox7.PerformLayout()
        Me.LayerTitleGroupBox6.ResumeLayout(False)
        Me.LayerTitleGroupBox6.PerformLayout()
        Me.ThumbnailGroupBox5.ResumeLayout(False)
        Me.ThumbnailGroupBox5.PerformLayout()
        Me.GridGroupBox4.ResumeLayout(False)
        Me.GridGroupBox4.PerformLayout()
        CType(Me.TipSizePixelNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BitmapThumbnailMaxSizeNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RenderingDepthNumericUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FogDensityBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PerspectiveYRatioBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PerspectiveXRatioBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PerspectivePowerBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IconMerginPixelBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TipSpanZBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BackGroundGroupBox.ResumeLayout(False)
        Me.BackGroundGroupBox.PerformLayout()
        CType(Me.BackGroundOpacityBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BackGroundSizeYBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BackGroundSizeXBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MouseGroupBox.ResumeLayout(False)
        Me.MouseGroupBox.PerformLayout()
        CType(Me.MouseMoveYBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MouseMoveXBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MouseWheelZoomBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
