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
        Me.SectionGroup2 = New System.Windows.Forms.GroupBox
        Me.ChoiceCombo10 = New System.Windows.Forms.ComboBox
        Me.CaptionLabel62 = New System.Windows.Forms.Label
        Me.ChoiceCombo11 = New System.Windows.Forms.ComboBox
        Me.CaptionLabel63 = New System.Windows.Forms.Label
        Me.ChoiceCombo3 = New System.Windows.Forms.ComboBox
        Me.CaptionLabel16 = New System.Windows.Forms.Label
        Me.ChoiceCombo4 = New System.Windows.Forms.ComboBox
        Me.CaptionLabel17 = New System.Windows.Forms.Label
        Me.ChoiceCombo5 = New System.Windows.Forms.ComboBox
        Me.CaptionLabel18 = New System.Windows.Forms.Label
        Me.ChoiceCombo6 = New System.Windows.Forms.ComboBox
        Me.CaptionLabel19 = New System.Windows.Forms.Label
        Me.ChoiceCombo7 = New System.Windows.Forms.ComboBox
        Me.CaptionLabel20 = New System.Windows.Forms.Label
        Me.ChoiceCombo8 = New System.Windows.Forms.ComboBox
        Me.CaptionLabel21 = New System.Windows.Forms.Label
        Me.AdvancedGroup = New System.Windows.Forms.GroupBox
        Me.CaptionLabel35 = New System.Windows.Forms.Label
        Me.CaptionLabel29 = New System.Windows.Forms.Label
        Me.CaptionLabel36 = New System.Windows.Forms.Label
        Me.CaptionLabel30 = New System.Windows.Forms.Label
        Me.ValueSlider1 = New System.Windows.Forms.TrackBar
        Me.CaptionLabel31 = New System.Windows.Forms.Label
        Me.CaptionLabel32 = New System.Windows.Forms.Label
        Me.CaptionLabel33 = New System.Windows.Forms.Label
        Me.CaptionLabel34 = New System.Windows.Forms.Label
        Me.SectionGroup3 = New System.Windows.Forms.GroupBox
        Me.ChoiceCombo9 = New System.Windows.Forms.ComboBox
        Me.CaptionLabel37 = New System.Windows.Forms.Label
        Me.ActionButton10 = New System.Windows.Forms.Button
        Me.CaptionLabel22 = New System.Windows.Forms.Label
        Me.CaptionLabel23 = New System.Windows.Forms.Label
        Me.OptionCheck3 = New System.Windows.Forms.CheckBox
        Me.CaptionLabel58 = New System.Windows.Forms.Label
        Me.CaptionLabel59 = New System.Windows.Forms.Label
        Me.CaptionLabel54 = New System.Windows.Forms.Label
        Me.CaptionLabel55 = New System.Windows.Forms.Label
        Me.CaptionLabel40 = New System.Windows.Forms.Label
        Me.CaptionLabel60 = New System.Windows.Forms.Label
        Me.CaptionLabel41 = New System.Windows.Forms.Label
        Me.CaptionLabel61 = New System.Windows.Forms.Label
        Me.CaptionLabel42 = New System.Windows.Forms.Label
        Me.CaptionLabel56 = New System.Windows.Forms.Label
        Me.SectionGroup1 = New System.Windows.Forms.GroupBox
        Me.ChoiceCombo2 = New System.Windows.Forms.ComboBox
        Me.CaptionLabel9 = New System.Windows.Forms.Label
        Me.ActionButton4 = New System.Windows.Forms.Button
        Me.CaptionLabel10 = New System.Windows.Forms.Label
        Me.CaptionLabel11 = New System.Windows.Forms.Label
        Me.ActionButton5 = New System.Windows.Forms.Button
        Me.CaptionLabel12 = New System.Windows.Forms.Label
        Me.CaptionLabel13 = New System.Windows.Forms.Label
        Me.ActionButton6 = New System.Windows.Forms.Button
        Me.CaptionLabel14 = New System.Windows.Forms.Label
        Me.CaptionLabel15 = New System.Windows.Forms.Label
        Me.OptionCheck2 = New System.Windows.Forms.CheckBox
        Me.CaptionLabel57 = New System.Windows.Forms.Label
        Me.CaptionLabel43 = New System.Windows.Forms.Label
        Me.FooterGroup = New System.Windows.Forms.GroupBox
        Me.NumericSpinner = New System.Windows.Forms.NumericUpDown
        Me.ChoiceCombo1 = New System.Windows.Forms.ComboBox
        Me.CaptionLabel1 = New System.Windows.Forms.Label
        Me.CaptionLabel2 = New System.Windows.Forms.Label
        Me.ActionButton1 = New System.Windows.Forms.Button
        Me.CaptionLabel3 = New System.Windows.Forms.Label
        Me.ActionButton2 = New System.Windows.Forms.Button
        Me.CaptionLabel4 = New System.Windows.Forms.Label
        Me.CaptionLabel5 = New System.Windows.Forms.Label
        Me.CaptionLabel6 = New System.Windows.Forms.Label
        Me.ActionButton3 = New System.Windows.Forms.Button
        Me.CaptionLabel7 = New System.Windows.Forms.Label
        Me.CaptionLabel8 = New System.Windows.Forms.Label
        Me.OptionCheck1 = New System.Windows.Forms.CheckBox
        Me.CaptionLabel44 = New System.Windows.Forms.Label
        Me.ActionsGroup = New System.Windows.Forms.GroupBox
        Me.ImportButton = New System.Windows.Forms.Button
        Me.ImportLabel = New System.Windows.Forms.Label
        Me.ImportStatusLabel = New System.Windows.Forms.Label
        Me.PreserveCheckBox = New System.Windows.Forms.CheckBox
        Me.CaptionLabel45 = New System.Windows.Forms.Label
        Me.MarginGroup = New System.Windows.Forms.GroupBox
        Me.OpenButton = New System.Windows.Forms.Button
        Me.LanguageLabel = New System.Windows.Forms.Label
        Me.ThemeLabel = New System.Windows.Forms.Label
        Me.ThemeComboBox = New System.Windows.Forms.ComboBox
        Me.FontLabel = New System.Windows.Forms.Label
        Me.FontButton = New System.Windows.Forms.Button
        Me.ColorLabel = New System.Windows.Forms.Label
        Me.ShadowLabel = New System.Windows.Forms.Label
        Me.UndoButton = New System.Windows.Forms.Button
        Me.HistoryLabel = New System.Windows.Forms.Label
        Me.TimeoutLabel = New System.Windows.Forms.Label
        Me.TimeoutGroup = New System.Windows.Forms.GroupBox
        Me.LayoutComboBox = New System.Windows.Forms.ComboBox
        Me.LayoutLabel = New System.Windows.Forms.Label
        Me.RefreshButton = New System.Windows.Forms.Button
        Me.RateLabel = New System.Windows.Forms.Label
        Me.UnitLabel = New System.Windows.Forms.Label
        Me.ExportButton = New System.Windows.Forms.Button
        Me.ExportLabel = New System.Windows.Forms.Label
        Me.ExportPathLabel = New System.Windows.Forms.Label
        Me.ConfirmCheckBox = New System.Windows.Forms.CheckBox
        Me.BorderGroup = New System.Windows.Forms.GroupBox
        Me.EncodingComboBox = New System.Windows.Forms.ComboBox
        Me.EncodingLabel = New System.Windows.Forms.Label
        Me.HelpButton = New System.Windows.Forms.Button
        Me.VersionLabel = New System.Windows.Forms.Label
        Me.BuildLabel = New System.Windows.Forms.Label
        Me.CloseButton = New System.Windows.Forms.Button
        Me.CopyrightLabel = New System.Windows.Forms.Label
        Me.AuthorLabel = New System.Windows.Forms.Label
        Me.PrintButton = New System.Windows.Forms.Button
        Me.PrintLabel = New System.Windows.Forms.Label
        Me.PrintStatusLabel = New System.Windows.Forms.Label
        Me.ColorGroup = New System.Windows.Forms.GroupBox
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.PathLabel = New System.Windows.Forms.Label
        Me.SizeLabel = New System.Windows.Forms.Label
        Me.AutoSizeCheckBox = New System.Windows.Forms.CheckBox
        Me.SaveButton = New System.Windows.Forms.Button
        Me.ModeLabel = New System.Windows.Forms.Label
        Me.ModeValueLabel = New System.Windows.Forms.Label
        Me.CancelButton = New System.Windows.Forms.Button
        Me.PreviewLabel = New System.Windows.Forms.Label
        Me.PreviewUpDown = New System.Windows.Forms.NumericUpDown
        Me.QualityUpDown = New System.Windows.Forms.NumericUpDown
        Me.CountUpDown = New System.Windows.Forms.NumericUpDown
        Me.FormatLabel = New System.Windows.Forms.Label
        Me.BorderLabel = New System.Windows.Forms.Label
        Me.QualityLabel = New System.Windows.Forms.Label
        Me.CountLabel = New System.Windows.Forms.Label
        Me.LimitLabel = New System.Windows.Forms.Label
        Me.LimitTrackBar = New System.Windows.Forms.TrackBar
        Me.ScaleLabel = New System.Windows.Forms.Label
        Me.ScaleTrackBar = New System.Windows.Forms.TrackBar
        Me.OffsetLabel = New System.Windows.Forms.Label
        Me.OffsetTrackBar = New System.Windows.Forms.TrackBar
        Me.GainLabel = New System.Windows.Forms.Label
        Me.GainTrackBar = New System.Windows.Forms.TrackBar
        Me.TintLabel = New System.Windows.Forms.Label
        Me.TintTrackBar = New System.Windows.Forms.TrackBar
        Me.WidthLabel = New System.Windows.Forms.Label
        Me.WidthTrackBar = New System.Windows.Forms.TrackBar
        Me.DetailsGroup = New System.Windows.Forms.GroupBox
        Me.CaptionLabel26 = New System.Windows.Forms.Label
        Me.CaptionLabel27 = New System.Windows.Forms.Label
        Me.CaptionLabel28 = New System.Windows.Forms.Label
        Me.NameTextBox = New System.Windows.Forms.TextBox
        Me.ResetButton = New System.Windows.Forms.Button
        Me.ApplyButton = New System.Windows.Forms.Button
        Me.TitleLabel = New System.Windows.Forms.Label
        Me.SubtitleLabel = New System.Windows.Forms.Label
        Me.StatusLabel = New System.Windows.Forms.Label
        Me.EnableCheckBox = New System.Windows.Forms.CheckBox
        Me.CaptionLabel46 = New System.Windows.Forms.Label
        Me.CaptionLabel47 = New System.Windows.Forms.Label
        Me.CaptionLabel48 = New System.Windows.Forms.Label
        Me.CaptionLabel49 = New System.Windows.Forms.Label
        Me.HintLabel = New System.Windows.Forms.Label
        Me.CaptionLabel50 = New System.Windows.Forms.Label
        Me.CaptionLabel51 = New System.Windows.Forms.Label
        Me.NoteLabel = New System.Windows.Forms.Label
        Me.ValueLabel = New System.Windows.Forms.Label
        Me.VolumeTrackBar = New System.Windows.Forms.TrackBar
        Me.BrightnessTrackBar = New System.Windows.Forms.TrackBar
        Me.ContrastTrackBar = New System.Windows.Forms.TrackBar
        Me.OptionsGroup = New System.Windows.Forms.GroupBox
        Me.CaptionLabel24 = New System.Windows.Forms.Label
        Me.CaptionLabel25 = New System.Windows.Forms.Label
        Me.OptionCheck4 = New System.Windows.Forms.CheckBox
        Me.ShowGridCheckBox = New System.Windows.Forms.CheckBox
        Me.SnapCheckBox = New System.Windows.Forms.CheckBox
        Me.WrapCheckBox = New System.Windows.Forms.CheckBox
        Me.LoopCheckBox = New System.Windows.Forms.CheckBox
        Me.SpeedLabel = New System.Windows.Forms.Label
        Me.DepthLabel = New System.Windows.Forms.Label
        Me.SpeedTrackBar = New System.Windows.Forms.TrackBar
        Me.DepthTrackBar = New System.Windows.Forms.TrackBar
        Me.CaptionLabel52 = New System.Windows.Forms.Label
        Me.CaptionLabel53 = New System.Windows.Forms.Label
        Me.CaptionLabel38 = New System.Windows.Forms.Label
        Me.CaptionLabel39 = New System.Windows.Forms.Label
        Me.ColorPicker = New System.Windows.Forms.ColorDialog
        Me.FontPicker = New System.Windows.Forms.FontDialog
        Me.FilePicker = New System.Windows.Forms.OpenFileDialog
        Me.HintTooltip = New System.Windows.Forms.ToolTip(Me._components)
        Me.ActionButton7 = New System.Windows.Forms.Button
        Me.ActionButton8 = New System.Windows.Forms.Button
        Me.ActionButton9 = New System.Windows.Forms.Button
        Me.CaptionLabel64 = New System.Windows.Forms.Label
        Me.CaptionLabel65 = New System.Windows.Forms.Label
        Me.ValueSlider2 = New System.Windows.Forms.TrackBar
        Me.CaptionLabel66 = New System.Windows.Forms.Label
        Me.CaptionLabel67 = New System.Windows.Forms.Label
        Me.MainPanel.SuspendLayout()
        Me.SectionGroup2.SuspendLayout()
        Me.AdvancedGroup.SuspendLayout()
        CType(Me.ValueSlider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SectionGroup3.SuspendLayout()
        Me.SectionGroup1.SuspendLayout()
        Me.FooterGroup.SuspendLayout()
        CType(Me.NumericSpinner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ActionsGroup.SuspendLayout()
        Me.MarginGroup.SuspendLayout()
        Me.TimeoutGroup.SuspendLayout()
        Me.BorderGroup.SuspendLayout()
        Me.ColorGroup.SuspendLayout()
        CType(Me.PreviewUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.QualityUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CountUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LimitTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScaleTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OffsetTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GainTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TintTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WidthTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DetailsGroup.SuspendLayout()
        CType(Me.VolumeTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BrightnessTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContrastTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsGroup.SuspendLayout()
        CType(Me.SpeedTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DepthTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValueSlider2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPanel
        '
        Me.MainPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.MainPanel.AutoScroll = True
        Me.MainPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MainPanel.Controls.Add(Me.SectionGroup2)
        Me.MainPanel.Controls.Add(Me.AdvancedGroup)
        Me.MainPanel.Controls.Add(Me.DetailsGroup)
        Me.MainPanel.Controls.Add(Me.OptionsGroup)
        Me.MainPanel.Location = New System.Drawing.Point(0, -4)
        Me.MainPanel.Name = "Panel1"
        Me.MainPanel.Size = New System.Drawing.Size(403, 646)
        Me.MainPanel.TabIndex = 0
        '
        'SectionGroup2
        '
        Me.SectionGroup2.Controls.Add(Me.ChoiceCombo10)
        Me.SectionGroup2.Controls.Add(Me.CaptionLabel62)
        Me.SectionGroup2.Controls.Add(Me.ChoiceCombo11)
        Me.SectionGroup2.Controls.Add(Me.CaptionLabel63)
        Me.SectionGroup2.Controls.Add(Me.ChoiceCombo3)
        Me.SectionGroup2.Controls.Add(Me.CaptionLabel16)
        Me.SectionGroup2.Controls.Add(Me.ChoiceCombo4)
        Me.SectionGroup2.Controls.Add(Me.CaptionLabel17)
        Me.SectionGroup2.Controls.Add(Me.ChoiceCombo5)
        Me.SectionGroup2.Controls.Add(Me.CaptionLabel18)
        Me.SectionGroup2.Controls.Add(Me.ChoiceCombo6)
        Me.SectionGroup2.Controls.Add(Me.CaptionLabel19)
        Me.SectionGroup2.Controls.Add(Me.ChoiceCombo7)
        Me.SectionGroup2.Controls.Add(Me.CaptionLabel20)
        Me.SectionGroup2.Controls.Add(Me.ChoiceCombo8)
        Me.SectionGroup2.Controls.Add(Me.CaptionLabel21)
        Me.SectionGroup2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SectionGroup2.ForeColor = System.Drawing.Color.Firebrick
        Me.SectionGroup2.Location = New System.Drawing.Point(7, 570)
        Me.SectionGroup2.Name = "GroupBox11"
        Me.SectionGroup2.Size = New System.Drawing.Size(375, 232)
        Me.SectionGroup2.TabIndex = 3
        Me.SectionGroup2.TabStop = False
        Me.SectionGroup2.Text = "マウスボタン割り当て"
        '
        'ChoiceCombo10
        '
        Me.ChoiceCombo10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChoiceCombo10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChoiceCombo10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChoiceCombo10.FormattingEnabled = True
        Me.ChoiceCombo10.Location = New System.Drawing.Point(107, 200)
        Me.ChoiceCombo10.Name = "BlankBackwardTriggerComboBox"
        Me.ChoiceCombo10.Size = New System.Drawing.Size(95, 20)
        Me.ChoiceCombo10.TabIndex = 56
        '
        'CaptionLabel62
        '
        Me.CaptionLabel62.AutoSize = True
        Me.CaptionLabel62.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel62.Location = New System.Drawing.Point(7, 203)
        Me.CaptionLabel62.Name = "Label75"
        Me.CaptionLabel62.Size = New System.Drawing.Size(74, 12)
        Me.CaptionLabel62.TabIndex = 55
        Me.CaptionLabel62.Text = "空白ﾏｽで戻り"
        '
        'ChoiceCombo11
        '
        Me.ChoiceCombo11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChoiceCombo11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChoiceCombo11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChoiceCombo11.FormattingEnabled = True
        Me.ChoiceCombo11.Location = New System.Drawing.Point(107, 174)
        Me.ChoiceCombo11.Name = "BlankVanishTriggerComboBox"
        Me.ChoiceCombo11.Size = New System.Drawing.Size(95, 20)
        Me.ChoiceCombo11.TabIndex = 54
        '
        'CaptionLabel63
        '
        Me.CaptionLabel63.AutoSize = True
        Me.CaptionLabel63.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel63.Location = New System.Drawing.Point(7, 177)
        Me.CaptionLabel63.Name = "Label74"
        Me.CaptionLabel63.Size = New System.Drawing.Size(84, 12)
        Me.CaptionLabel63.TabIndex = 53
        Me.CaptionLabel63.Text = "空白ﾏｽで閉じる"
        '
        'ChoiceCombo3
        '
        Me.ChoiceCombo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChoiceCombo3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChoiceCombo3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChoiceCombo3.FormattingEnabled = True
        Me.ChoiceCombo3.Location = New System.Drawing.Point(107, 148)
        Me.ChoiceCombo3.Name = "BackwardTriggerComboBox"
        Me.ChoiceCombo3.Size = New System.Drawing.Size(95, 20)
        Me.ChoiceCombo3.TabIndex = 51
        '
        'CaptionLabel16
        '
        Me.CaptionLabel16.AutoSize = True
        Me.CaptionLabel16.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel16.Location = New System.Drawing.Point(7, 151)
        Me.CaptionLabel16.Name = "Label26"
        Me.CaptionLabel16.Size = New System.Drawing.Size(89, 12)
        Me.CaptionLabel16.TabIndex = 50
        Me.CaptionLabel16.Text = "ﾚｲﾔｰ移動の戻り"
        '
        'ChoiceCombo4
        '
        Me.ChoiceCombo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChoiceCombo4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChoiceCombo4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChoiceCombo4.FormattingEnabled = True
        Me.ChoiceCombo4.Location = New System.Drawing.Point(107, 122)
        Me.ChoiceCombo4.Name = "ContextMenuTriggerComboBox"
        Me.ChoiceCombo4.Size = New System.Drawing.Size(95, 20)
        Me.ChoiceCombo4.TabIndex = 49
        '
        'CaptionLabel17
        '
        Me.CaptionLabel17.AutoSize = True
        Me.CaptionLabel17.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel17.Location = New System.Drawing.Point(7, 125)
        Me.CaptionLabel17.Name = "Label24"
        Me.CaptionLabel17.Size = New System.Drawing.Size(66, 12)
        Me.CaptionLabel17.TabIndex = 48
        Me.CaptionLabel17.Text = "ﾒﾆｭｰの表示"
        '
        'ChoiceCombo5
        '
        Me.ChoiceCombo5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChoiceCombo5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChoiceCombo5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChoiceCombo5.FormattingEnabled = True
        Me.ChoiceCombo5.Location = New System.Drawing.Point(107, 96)
        Me.ChoiceCombo5.Name = "FolderExplorerTriggerComboBox"
        Me.ChoiceCombo5.Size = New System.Drawing.Size(95, 20)
        Me.ChoiceCombo5.TabIndex = 47
        '
        'CaptionLabel18
        '
        Me.CaptionLabel18.AutoSize = True
        Me.CaptionLabel18.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel18.Location = New System.Drawing.Point(7, 99)
        Me.CaptionLabel18.Name = "Label22"
        Me.CaptionLabel18.Size = New System.Drawing.Size(96, 12)
        Me.CaptionLabel18.TabIndex = 46
        Me.CaptionLabel18.Text = "ﾌｫﾙﾀﾞの場所を開く"
        '
        'ChoiceCombo6
        '
        Me.ChoiceCombo6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChoiceCombo6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChoiceCombo6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChoiceCombo6.FormattingEnabled = True
        Me.ChoiceCombo6.Location = New System.Drawing.Point(107, 70)
        Me.ChoiceCombo6.Name = "FolderExtendTriggerComboBox"
        Me.ChoiceCombo6.Size = New System.Drawing.Size(95, 20)
        Me.ChoiceCombo6.TabIndex = 45
        '
        'CaptionLabel19
        '
        Me.CaptionLabel19.AutoSize = True
        Me.CaptionLabel19.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel19.Location = New System.Drawing.Point(7, 73)
        Me.CaptionLabel19.Name = "Label18"
        Me.CaptionLabel19.Size = New System.Drawing.Size(69, 12)
        Me.CaptionLabel19.TabIndex = 44
        Me.CaptionLabel19.Text = "ﾌｫﾙﾀﾞの展開"
        '
        'ChoiceCombo7
        '
        Me.ChoiceCombo7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChoiceCombo7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChoiceCombo7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChoiceCombo7.FormattingEnabled = True
        Me.ChoiceCombo7.Location = New System.Drawing.Point(107, 44)
        Me.ChoiceCombo7.Name = "FileExplorerTriggerComboBox"
        Me.ChoiceCombo7.Size = New System.Drawing.Size(95, 20)
        Me.ChoiceCombo7.TabIndex = 43
        '
        'CaptionLabel20
        '
        Me.CaptionLabel20.AutoSize = True
        Me.CaptionLabel20.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel20.Location = New System.Drawing.Point(7, 48)
        Me.CaptionLabel20.Name = "Label17"
        Me.CaptionLabel20.Size = New System.Drawing.Size(94, 12)
        Me.CaptionLabel20.TabIndex = 42
        Me.CaptionLabel20.Text = "ﾌｧｲﾙの場所を開く"
        '
        'ChoiceCombo8
        '
        Me.ChoiceCombo8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChoiceCombo8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChoiceCombo8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChoiceCombo8.FormattingEnabled = True
        Me.ChoiceCombo8.Location = New System.Drawing.Point(107, 19)
        Me.ChoiceCombo8.Name = "FileExecuteTriggerComboBox"
        Me.ChoiceCombo8.Size = New System.Drawing.Size(95, 20)
        Me.ChoiceCombo8.TabIndex = 41
        '
        'CaptionLabel21
        '
        Me.CaptionLabel21.AutoSize = True
        Me.CaptionLabel21.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel21.Location = New System.Drawing.Point(7, 22)
        Me.CaptionLabel21.Name = "Label7"
        Me.CaptionLabel21.Size = New System.Drawing.Size(67, 12)
        Me.CaptionLabel21.TabIndex = 40
        Me.CaptionLabel21.Text = "ﾌｧｲﾙの実行"
        '
        'AdvancedGroup
        '
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel35)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel29)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel36)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel30)
        Me.AdvancedGroup.Controls.Add(Me.ValueSlider1)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel31)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel32)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel33)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel34)
        Me.AdvancedGroup.Controls.Add(Me.SectionGroup3)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel58)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel59)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel54)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel55)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel40)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel60)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel41)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel61)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel42)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel56)
        Me.AdvancedGroup.Controls.Add(Me.SectionGroup1)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel57)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel43)
        Me.AdvancedGroup.Controls.Add(Me.FooterGroup)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel44)
        Me.AdvancedGroup.Controls.Add(Me.ActionsGroup)
        Me.AdvancedGroup.Controls.Add(Me.CaptionLabel45)
        Me.AdvancedGroup.Controls.Add(Me.MarginGroup)
        Me.AdvancedGroup.Controls.Add(Me.TimeoutGroup)
        Me.AdvancedGroup.Controls.Add(Me.BorderGroup)
        Me.AdvancedGroup.Controls.Add(Me.ColorGroup)
        Me.AdvancedGroup.Controls.Add(Me.SaveButton)
        Me.AdvancedGroup.Controls.Add(Me.ModeLabel)
        Me.AdvancedGroup.Controls.Add(Me.ModeValueLabel)
        Me.AdvancedGroup.Controls.Add(Me.CancelButton)
        Me.AdvancedGroup.Controls.Add(Me.PreviewLabel)
        Me.AdvancedGroup.Controls.Add(Me.PreviewUpDown)
        Me.AdvancedGroup.Controls.Add(Me.QualityUpDown)
        Me.AdvancedGroup.Controls.Add(Me.CountUpDown)
        Me.AdvancedGroup.Controls.Add(Me.FormatLabel)
        Me.AdvancedGroup.Controls.Add(Me.BorderLabel)
        Me.AdvancedGroup.Controls.Add(Me.QualityLabel)
        Me.AdvancedGroup.Controls.Add(Me.CountLabel)
        Me.AdvancedGroup.Controls.Add(Me.LimitLabel)
        Me.AdvancedGroup.Controls.Add(Me.LimitTrackBar)
        Me.AdvancedGroup.Controls.Add(Me.ScaleLabel)
        Me.AdvancedGroup.Controls.Add(Me.ScaleTrackBar)
        Me.AdvancedGroup.Controls.Add(Me.OffsetLabel)
        Me.AdvancedGroup.Controls.Add(Me.OffsetTrackBar)
        Me.AdvancedGroup.Controls.Add(Me.GainLabel)
        Me.AdvancedGroup.Controls.Add(Me.GainTrackBar)
        Me.AdvancedGroup.Controls.Add(Me.TintLabel)
        Me.AdvancedGroup.Controls.Add(Me.TintTrackBar)
        Me.AdvancedGroup.Controls.Add(Me.WidthLabel)
        Me.AdvancedGroup.Controls.Add(Me.WidthTrackBar)
        Me.AdvancedGroup.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AdvancedGroup.ForeColor = System.Drawing.Color.Firebrick
        Me.AdvancedGroup.Location = New System.Drawing.Point(7, 808)
        Me.AdvancedGroup.Name = "GroupBox3"
        Me.AdvancedGroup.Size = New System.Drawing.Size(375, 1819)
        Me.AdvancedGroup.TabIndex = 2
        Me.AdvancedGroup.TabStop = False
        Me.AdvancedGroup.Text = "レイヤーデザイン"
        '
        'CaptionLabel35
        '
        Me.CaptionLabel35.AutoSize = True
        Me.CaptionLabel35.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel35.Location = New System.Drawing.Point(97, 488)
        Me.CaptionLabel35.Name = "AnimationEffectSpeedRateLabel"
        Me.CaptionLabel35.Size = New System.Drawing.Size(26, 15)
        Me.CaptionLabel35.TabIndex = 47
        Me.CaptionLabel35.Text = "1.0"
        '
        'CaptionLabel29
        '
        Me.CaptionLabel29.AutoSize = True
        Me.CaptionLabel29.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel29.Location = New System.Drawing.Point(95, 299)
        Me.CaptionLabel29.Name = "FogDensityLabel"
        Me.CaptionLabel29.Size = New System.Drawing.Size(26, 15)
        Me.CaptionLabel29.TabIndex = 44
        Me.CaptionLabel29.Text = "1.0"
        '
        'CaptionLabel36
        '
        Me.CaptionLabel36.AutoSize = True
        Me.CaptionLabel36.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel36.Location = New System.Drawing.Point(3, 491)
        Me.CaptionLabel36.Name = "Label33"
        Me.CaptionLabel36.Size = New System.Drawing.Size(90, 12)
        Me.CaptionLabel36.TabIndex = 46
        Me.CaptionLabel36.Text = "アニメーション速度"
        '
        'CaptionLabel30
        '
        Me.CaptionLabel30.AutoSize = True
        Me.CaptionLabel30.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel30.Location = New System.Drawing.Point(87, 248)
        Me.CaptionLabel30.Name = "PerspectiveYRatioLabel"
        Me.CaptionLabel30.Size = New System.Drawing.Size(34, 15)
        Me.CaptionLabel30.TabIndex = 44
        Me.CaptionLabel30.Text = "1.00"
        '
        'ValueSlider1
        '
        Me.ValueSlider1.Location = New System.Drawing.Point(138, 475)
        Me.ValueSlider1.Maximum = 40
        Me.ValueSlider1.Minimum = 10
        Me.ValueSlider1.Name = "AnimationEffectSpeedRateBar"
        Me.ValueSlider1.Size = New System.Drawing.Size(222, 45)
        Me.ValueSlider1.TabIndex = 45
        Me.ValueSlider1.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ValueSlider1.Value = 15
        '
        'CaptionLabel31
        '
        Me.CaptionLabel31.AutoSize = True
        Me.CaptionLabel31.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel31.Location = New System.Drawing.Point(88, 207)
        Me.CaptionLabel31.Name = "PerspectiveXRatioLabel"
        Me.CaptionLabel31.Size = New System.Drawing.Size(34, 15)
        Me.CaptionLabel31.TabIndex = 44
        Me.CaptionLabel31.Text = "1.00"
        '
        'CaptionLabel32
        '
        Me.CaptionLabel32.AutoSize = True
        Me.CaptionLabel32.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel32.Location = New System.Drawing.Point(87, 167)
        Me.CaptionLabel32.Name = "PerspectivePowerLabel"
        Me.CaptionLabel32.Size = New System.Drawing.Size(34, 15)
        Me.CaptionLabel32.TabIndex = 44
        Me.CaptionLabel32.Text = "1.00"
        '
        'CaptionLabel33
        '
        Me.CaptionLabel33.AutoSize = True
        Me.CaptionLabel33.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel33.Location = New System.Drawing.Point(95, 114)
        Me.CaptionLabel33.Name = "TipSpanZLabel"
        Me.CaptionLabel33.Size = New System.Drawing.Size(26, 15)
        Me.CaptionLabel33.TabIndex = 44
        Me.CaptionLabel33.Text = "1.0"
        '
        'CaptionLabel34
        '
        Me.CaptionLabel34.AutoSize = True
        Me.CaptionLabel34.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel34.Location = New System.Drawing.Point(96, 63)
        Me.CaptionLabel34.Name = "IconMerginPixelLabel"
        Me.CaptionLabel34.Size = New System.Drawing.Size(26, 15)
        Me.CaptionLabel34.TabIndex = 44
        Me.CaptionLabel34.Text = "1.0"
        '
        'SectionGroup3
        '
        Me.SectionGroup3.Controls.Add(Me.ChoiceCombo9)
        Me.SectionGroup3.Controls.Add(Me.CaptionLabel37)
        Me.SectionGroup3.Controls.Add(Me.ActionButton10)
        Me.SectionGroup3.Controls.Add(Me.CaptionLabel22)
        Me.SectionGroup3.Controls.Add(Me.CaptionLabel23)
        Me.SectionGroup3.Controls.Add(Me.OptionCheck3)
        Me.SectionGroup3.ForeColor = System.Drawing.Color.Firebrick
        Me.SectionGroup3.Location = New System.Drawing.Point(0, 511)
        Me.SectionGroup3.Name = "GroupBox12"
        Me.SectionGroup3.Size = New System.Drawing.Size(361, 121)
        Me.SectionGroup3.TabIndex = 43
        Me.SectionGroup3.TabStop = False
        Me.SectionGroup3.Text = "フォルダ操作"
        '
        'ChoiceCombo9
        '
        Me.ChoiceCombo9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChoiceCombo9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChoiceCombo9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChoiceCombo9.FormattingEnabled = True
        Me.ChoiceCombo9.Items.AddRange(New Object() {"逆N配置（横展開）", "Z配置（縦展開）"})
        Me.ChoiceCombo9.Location = New System.Drawing.Point(92, 54)
        Me.ChoiceCombo9.Name = "ExtendFolderFileDeployOrderComboBox"
        Me.ChoiceCombo9.Size = New System.Drawing.Size(133, 20)
        Me.ChoiceCombo9.TabIndex = 35
        '
        'CaptionLabel37
        '
        Me.CaptionLabel37.AutoSize = True
        Me.CaptionLabel37.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel37.Location = New System.Drawing.Point(9, 58)
        Me.CaptionLabel37.Name = "Label28"
        Me.CaptionLabel37.Size = New System.Drawing.Size(53, 12)
        Me.CaptionLabel37.TabIndex = 34
        Me.CaptionLabel37.Text = "展開方向"
        '
        'ActionButton10
        '
        Me.ActionButton10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ActionButton10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ActionButton10.Location = New System.Drawing.Point(135, 83)
        Me.ActionButton10.Name = "ExtendFolderFileDeployOrderButton"
        Me.ActionButton10.Size = New System.Drawing.Size(65, 32)
        Me.ActionButton10.TabIndex = 22
        Me.ActionButton10.Text = "選択"
        Me.ActionButton10.UseVisualStyleBackColor = True
        '
        'CaptionLabel22
        '
        Me.CaptionLabel22.AutoSize = True
        Me.CaptionLabel22.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel22.Location = New System.Drawing.Point(206, 93)
        Me.CaptionLabel22.Name = "ExtendFolderSymbolColorLabel"
        Me.CaptionLabel22.Size = New System.Drawing.Size(41, 12)
        Me.CaptionLabel22.TabIndex = 21
        Me.CaptionLabel22.Text = "背景色"
        '
        'CaptionLabel23
        '
        Me.CaptionLabel23.AutoSize = True
        Me.CaptionLabel23.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel23.Location = New System.Drawing.Point(9, 93)
        Me.CaptionLabel23.Name = "Label32"
        Me.CaptionLabel23.Size = New System.Drawing.Size(103, 12)
        Me.CaptionLabel23.TabIndex = 20
        Me.CaptionLabel23.Text = "展開済みシンボル色"
        '
        'OptionCheck3
        '
        Me.OptionCheck3.AutoSize = True
        Me.OptionCheck3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OptionCheck3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionCheck3.Location = New System.Drawing.Point(11, 27)
        Me.OptionCheck3.Name = "ExtendFolderLayerCheckBox"
        Me.OptionCheck3.Size = New System.Drawing.Size(114, 16)
        Me.OptionCheck3.TabIndex = 0
        Me.OptionCheck3.Text = "ランチャー内で展開"
        Me.OptionCheck3.UseVisualStyleBackColor = True
        '
        'CaptionLabel58
        '
        Me.CaptionLabel58.AutoSize = True
        Me.CaptionLabel58.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel58.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel58.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel58.Location = New System.Drawing.Point(358, 490)
        Me.CaptionLabel58.Name = "Label73"
        Me.CaptionLabel58.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel58.TabIndex = 5
        Me.CaptionLabel58.Text = "速"
        '
        'CaptionLabel59
        '
        Me.CaptionLabel59.AutoSize = True
        Me.CaptionLabel59.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel59.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel59.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel59.Location = New System.Drawing.Point(358, 301)
        Me.CaptionLabel59.Name = "Label71"
        Me.CaptionLabel59.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel59.TabIndex = 5
        Me.CaptionLabel59.Text = "濃"
        '
        'CaptionLabel54
        '
        Me.CaptionLabel54.AutoSize = True
        Me.CaptionLabel54.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel54.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel54.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel54.Location = New System.Drawing.Point(358, 250)
        Me.CaptionLabel54.Name = "Label69"
        Me.CaptionLabel54.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel54.TabIndex = 5
        Me.CaptionLabel54.Text = "下"
        '
        'CaptionLabel55
        '
        Me.CaptionLabel55.AutoSize = True
        Me.CaptionLabel55.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel55.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel55.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel55.Location = New System.Drawing.Point(358, 209)
        Me.CaptionLabel55.Name = "Label67"
        Me.CaptionLabel55.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel55.TabIndex = 5
        Me.CaptionLabel55.Text = "右"
        '
        'CaptionLabel40
        '
        Me.CaptionLabel40.AutoSize = True
        Me.CaptionLabel40.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel40.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel40.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel40.Location = New System.Drawing.Point(358, 170)
        Me.CaptionLabel40.Name = "Label65"
        Me.CaptionLabel40.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel40.TabIndex = 5
        Me.CaptionLabel40.Text = "狭"
        '
        'CaptionLabel60
        '
        Me.CaptionLabel60.AutoSize = True
        Me.CaptionLabel60.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel60.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel60.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel60.Location = New System.Drawing.Point(121, 490)
        Me.CaptionLabel60.Name = "Label72"
        Me.CaptionLabel60.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel60.TabIndex = 5
        Me.CaptionLabel60.Text = "遅"
        '
        'CaptionLabel41
        '
        Me.CaptionLabel41.AutoSize = True
        Me.CaptionLabel41.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel41.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel41.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel41.Location = New System.Drawing.Point(358, 116)
        Me.CaptionLabel41.Name = "Label63"
        Me.CaptionLabel41.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel41.TabIndex = 5
        Me.CaptionLabel41.Text = "広"
        '
        'CaptionLabel61
        '
        Me.CaptionLabel61.AutoSize = True
        Me.CaptionLabel61.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel61.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel61.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel61.Location = New System.Drawing.Point(121, 301)
        Me.CaptionLabel61.Name = "Label70"
        Me.CaptionLabel61.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel61.TabIndex = 5
        Me.CaptionLabel61.Text = "淡"
        '
        'CaptionLabel42
        '
        Me.CaptionLabel42.AutoSize = True
        Me.CaptionLabel42.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel42.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel42.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel42.Location = New System.Drawing.Point(358, 65)
        Me.CaptionLabel42.Name = "Label61"
        Me.CaptionLabel42.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel42.TabIndex = 5
        Me.CaptionLabel42.Text = "広"
        '
        'CaptionLabel56
        '
        Me.CaptionLabel56.AutoSize = True
        Me.CaptionLabel56.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel56.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel56.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel56.Location = New System.Drawing.Point(121, 250)
        Me.CaptionLabel56.Name = "Label68"
        Me.CaptionLabel56.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel56.TabIndex = 5
        Me.CaptionLabel56.Text = "上"
        '
        'SectionGroup1
        '
        Me.SectionGroup1.Controls.Add(Me.ChoiceCombo2)
        Me.SectionGroup1.Controls.Add(Me.CaptionLabel9)
        Me.SectionGroup1.Controls.Add(Me.ActionButton4)
        Me.SectionGroup1.Controls.Add(Me.CaptionLabel10)
        Me.SectionGroup1.Controls.Add(Me.CaptionLabel11)
        Me.SectionGroup1.Controls.Add(Me.ActionButton5)
        Me.SectionGroup1.Controls.Add(Me.CaptionLabel12)
        Me.SectionGroup1.Controls.Add(Me.CaptionLabel13)
        Me.SectionGroup1.Controls.Add(Me.ActionButton6)
        Me.SectionGroup1.Controls.Add(Me.CaptionLabel14)
        Me.SectionGroup1.Controls.Add(Me.CaptionLabel15)
        Me.SectionGroup1.Controls.Add(Me.OptionCheck2)
        Me.SectionGroup1.ForeColor = System.Drawing.Color.Firebrick
        Me.SectionGroup1.Location = New System.Drawing.Point(4, 1612)
        Me.SectionGroup1.Name = "GroupBox10"
        Me.SectionGroup1.Size = New System.Drawing.Size(359, 195)
        Me.SectionGroup1.TabIndex = 42
        Me.SectionGroup1.TabStop = False
        Me.SectionGroup1.Text = "コントロールガイダンス"
        '
        'ChoiceCombo2
        '
        Me.ChoiceCombo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChoiceCombo2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChoiceCombo2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChoiceCombo2.FormattingEnabled = True
        Me.ChoiceCombo2.Location = New System.Drawing.Point(99, 162)
        Me.ChoiceCombo2.Name = "GuidanceDirectionComboBox"
        Me.ChoiceCombo2.Size = New System.Drawing.Size(133, 20)
        Me.ChoiceCombo2.TabIndex = 59
        '
        'CaptionLabel9
        '
        Me.CaptionLabel9.AutoSize = True
        Me.CaptionLabel9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel9.Location = New System.Drawing.Point(14, 165)
        Me.CaptionLabel9.Name = "Label59"
        Me.CaptionLabel9.Size = New System.Drawing.Size(53, 12)
        Me.CaptionLabel9.TabIndex = 58
        Me.CaptionLabel9.Text = "表示位置"
        '
        'ActionButton4
        '
        Me.ActionButton4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ActionButton4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ActionButton4.Location = New System.Drawing.Point(99, 124)
        Me.ActionButton4.Name = "GuidanceBackColorButton"
        Me.ActionButton4.Size = New System.Drawing.Size(65, 32)
        Me.ActionButton4.TabIndex = 57
        Me.ActionButton4.Text = "選択"
        Me.ActionButton4.UseVisualStyleBackColor = True
        '
        'CaptionLabel10
        '
        Me.CaptionLabel10.AutoSize = True
        Me.CaptionLabel10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel10.Location = New System.Drawing.Point(170, 134)
        Me.CaptionLabel10.Name = "GuidanceBackColorLabel"
        Me.CaptionLabel10.Size = New System.Drawing.Size(41, 12)
        Me.CaptionLabel10.TabIndex = 56
        Me.CaptionLabel10.Text = "背景色"
        '
        'CaptionLabel11
        '
        Me.CaptionLabel11.AutoSize = True
        Me.CaptionLabel11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel11.Location = New System.Drawing.Point(14, 134)
        Me.CaptionLabel11.Name = "Label58"
        Me.CaptionLabel11.Size = New System.Drawing.Size(41, 12)
        Me.CaptionLabel11.TabIndex = 55
        Me.CaptionLabel11.Text = "背景色"
        '
        'ActionButton5
        '
        Me.ActionButton5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ActionButton5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ActionButton5.Location = New System.Drawing.Point(99, 86)
        Me.ActionButton5.Name = "GuidanceForeColorButton"
        Me.ActionButton5.Size = New System.Drawing.Size(65, 32)
        Me.ActionButton5.TabIndex = 54
        Me.ActionButton5.Text = "選択"
        Me.ActionButton5.UseVisualStyleBackColor = True
        '
        'CaptionLabel12
        '
        Me.CaptionLabel12.AutoSize = True
        Me.CaptionLabel12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel12.Location = New System.Drawing.Point(170, 96)
        Me.CaptionLabel12.Name = "GuidanceForeColorLabel"
        Me.CaptionLabel12.Size = New System.Drawing.Size(41, 12)
        Me.CaptionLabel12.TabIndex = 53
        Me.CaptionLabel12.Text = "背景色"
        '
        'CaptionLabel13
        '
        Me.CaptionLabel13.AutoSize = True
        Me.CaptionLabel13.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel13.Location = New System.Drawing.Point(14, 96)
        Me.CaptionLabel13.Name = "Label56"
        Me.CaptionLabel13.Size = New System.Drawing.Size(41, 12)
        Me.CaptionLabel13.TabIndex = 52
        Me.CaptionLabel13.Text = "前景色"
        '
        'ActionButton6
        '
        Me.ActionButton6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ActionButton6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ActionButton6.Location = New System.Drawing.Point(99, 48)
        Me.ActionButton6.Name = "GuidanceFontButton"
        Me.ActionButton6.Size = New System.Drawing.Size(65, 32)
        Me.ActionButton6.TabIndex = 51
        Me.ActionButton6.Text = "選択"
        Me.ActionButton6.UseVisualStyleBackColor = True
        '
        'CaptionLabel14
        '
        Me.CaptionLabel14.AutoSize = True
        Me.CaptionLabel14.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel14.Location = New System.Drawing.Point(170, 58)
        Me.CaptionLabel14.Name = "GuidanceFontLabel"
        Me.CaptionLabel14.Size = New System.Drawing.Size(41, 12)
        Me.CaptionLabel14.TabIndex = 50
        Me.CaptionLabel14.Text = "背景色"
        '
        'CaptionLabel15
        '
        Me.CaptionLabel15.AutoSize = True
        Me.CaptionLabel15.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel15.Location = New System.Drawing.Point(14, 58)
        Me.CaptionLabel15.Name = "Label54"
        Me.CaptionLabel15.Size = New System.Drawing.Size(38, 12)
        Me.CaptionLabel15.TabIndex = 49
        Me.CaptionLabel15.Text = "フォント"
        '
        'OptionCheck2
        '
        Me.OptionCheck2.AutoSize = True
        Me.OptionCheck2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OptionCheck2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionCheck2.Location = New System.Drawing.Point(12, 28)
        Me.OptionCheck2.Name = "GuidanceVisibleCheckBox"
        Me.OptionCheck2.Size = New System.Drawing.Size(48, 16)
        Me.OptionCheck2.TabIndex = 2
        Me.OptionCheck2.Text = "表示"
        Me.OptionCheck2.UseVisualStyleBackColor = True
        '
        'CaptionLabel57
        '
        Me.CaptionLabel57.AutoSize = True
        Me.CaptionLabel57.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel57.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel57.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel57.Location = New System.Drawing.Point(121, 209)
        Me.CaptionLabel57.Name = "Label66"
        Me.CaptionLabel57.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel57.TabIndex = 5
        Me.CaptionLabel57.Text = "左"
        '
        'CaptionLabel43
        '
        Me.CaptionLabel43.AutoSize = True
        Me.CaptionLabel43.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel43.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel43.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel43.Location = New System.Drawing.Point(121, 169)
        Me.CaptionLabel43.Name = "Label64"
        Me.CaptionLabel43.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel43.TabIndex = 5
        Me.CaptionLabel43.Text = "広"
        '
        'FooterGroup
        '
        Me.FooterGroup.Controls.Add(Me.NumericSpinner)
        Me.FooterGroup.Controls.Add(Me.ChoiceCombo1)
        Me.FooterGroup.Controls.Add(Me.CaptionLabel1)
        Me.FooterGroup.Controls.Add(Me.CaptionLabel2)
        Me.FooterGroup.Controls.Add(Me.ActionButton1)
        Me.FooterGroup.Controls.Add(Me.CaptionLabel3)
        Me.FooterGroup.Controls.Add(Me.ActionButton2)
        Me.FooterGroup.Controls.Add(Me.CaptionLabel4)
        Me.FooterGroup.Controls.Add(Me.CaptionLabel5)
        Me.FooterGroup.Controls.Add(Me.CaptionLabel6)
        Me.FooterGroup.Controls.Add(Me.ActionButton3)
        Me.FooterGroup.Controls.Add(Me.CaptionLabel7)
        Me.FooterGroup.Controls.Add(Me.CaptionLabel8)
        Me.FooterGroup.Controls.Add(Me.OptionCheck1)
        Me.FooterGroup.ForeColor = System.Drawing.Color.Firebrick
        Me.FooterGroup.Location = New System.Drawing.Point(5, 1375)
        Me.FooterGroup.Name = "GroupBox9"
        Me.FooterGroup.Size = New System.Drawing.Size(359, 223)
        Me.FooterGroup.TabIndex = 41
        Me.FooterGroup.TabStop = False
        Me.FooterGroup.Text = "レーダー"
        '
        'NumericSpinner
        '
        Me.NumericSpinner.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NumericSpinner.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NumericSpinner.Location = New System.Drawing.Point(98, 192)
        Me.NumericSpinner.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.NumericSpinner.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NumericSpinner.Name = "RadarWidthPixelTextBox"
        Me.NumericSpinner.Size = New System.Drawing.Size(44, 19)
        Me.NumericSpinner.TabIndex = 46
        Me.NumericSpinner.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'ChoiceCombo1
        '
        Me.ChoiceCombo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ChoiceCombo1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ChoiceCombo1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChoiceCombo1.FormattingEnabled = True
        Me.ChoiceCombo1.Location = New System.Drawing.Point(97, 160)
        Me.ChoiceCombo1.Name = "RadarPositionComboBox"
        Me.ChoiceCombo1.Size = New System.Drawing.Size(133, 20)
        Me.ChoiceCombo1.TabIndex = 45
        '
        'CaptionLabel1
        '
        Me.CaptionLabel1.AutoSize = True
        Me.CaptionLabel1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel1.Location = New System.Drawing.Point(12, 194)
        Me.CaptionLabel1.Name = "Label52"
        Me.CaptionLabel1.Size = New System.Drawing.Size(34, 12)
        Me.CaptionLabel1.TabIndex = 44
        Me.CaptionLabel1.Text = "大きさ"
        '
        'CaptionLabel2
        '
        Me.CaptionLabel2.AutoSize = True
        Me.CaptionLabel2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel2.Location = New System.Drawing.Point(12, 163)
        Me.CaptionLabel2.Name = "Label51"
        Me.CaptionLabel2.Size = New System.Drawing.Size(53, 12)
        Me.CaptionLabel2.TabIndex = 44
        Me.CaptionLabel2.Text = "表示位置"
        '
        'ActionButton1
        '
        Me.ActionButton1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ActionButton1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ActionButton1.Location = New System.Drawing.Point(97, 122)
        Me.ActionButton1.Name = "RadarVisibleAreaColorButton"
        Me.ActionButton1.Size = New System.Drawing.Size(65, 32)
        Me.ActionButton1.TabIndex = 43
        Me.ActionButton1.Text = "選択"
        Me.ActionButton1.UseVisualStyleBackColor = True
        '
        'CaptionLabel3
        '
        Me.CaptionLabel3.AutoSize = True
        Me.CaptionLabel3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel3.Location = New System.Drawing.Point(168, 132)
        Me.CaptionLabel3.Name = "RadarVisibleAreaColorLabel"
        Me.CaptionLabel3.Size = New System.Drawing.Size(41, 12)
        Me.CaptionLabel3.TabIndex = 42
        Me.CaptionLabel3.Text = "背景色"
        '
        'ActionButton2
        '
        Me.ActionButton2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ActionButton2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ActionButton2.Location = New System.Drawing.Point(97, 84)
        Me.ActionButton2.Name = "RadarBackColorButton"
        Me.ActionButton2.Size = New System.Drawing.Size(65, 32)
        Me.ActionButton2.TabIndex = 43
        Me.ActionButton2.Text = "選択"
        Me.ActionButton2.UseVisualStyleBackColor = True
        '
        'CaptionLabel4
        '
        Me.CaptionLabel4.AutoSize = True
        Me.CaptionLabel4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel4.Location = New System.Drawing.Point(12, 132)
        Me.CaptionLabel4.Name = "Label49"
        Me.CaptionLabel4.Size = New System.Drawing.Size(65, 12)
        Me.CaptionLabel4.TabIndex = 41
        Me.CaptionLabel4.Text = "表示領域色"
        '
        'CaptionLabel5
        '
        Me.CaptionLabel5.AutoSize = True
        Me.CaptionLabel5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel5.Location = New System.Drawing.Point(168, 94)
        Me.CaptionLabel5.Name = "RadarBackColorLabel"
        Me.CaptionLabel5.Size = New System.Drawing.Size(41, 12)
        Me.CaptionLabel5.TabIndex = 42
        Me.CaptionLabel5.Text = "背景色"
        '
        'CaptionLabel6
        '
        Me.CaptionLabel6.AutoSize = True
        Me.CaptionLabel6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel6.Location = New System.Drawing.Point(12, 94)
        Me.CaptionLabel6.Name = "Label48"
        Me.CaptionLabel6.Size = New System.Drawing.Size(41, 12)
        Me.CaptionLabel6.TabIndex = 41
        Me.CaptionLabel6.Text = "背景色"
        '
        'ActionButton3
        '
        Me.ActionButton3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ActionButton3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ActionButton3.Location = New System.Drawing.Point(97, 46)
        Me.ActionButton3.Name = "RadarBlipColorButton"
        Me.ActionButton3.Size = New System.Drawing.Size(65, 32)
        Me.ActionButton3.TabIndex = 40
        Me.ActionButton3.Text = "選択"
        Me.ActionButton3.UseVisualStyleBackColor = True
        '
        'CaptionLabel7
        '
        Me.CaptionLabel7.AutoSize = True
        Me.CaptionLabel7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel7.Location = New System.Drawing.Point(168, 56)
        Me.CaptionLabel7.Name = "RadarBlipColorLabel"
        Me.CaptionLabel7.Size = New System.Drawing.Size(41, 12)
        Me.CaptionLabel7.TabIndex = 39
        Me.CaptionLabel7.Text = "背景色"
        '
        'CaptionLabel8
        '
        Me.CaptionLabel8.AutoSize = True
        Me.CaptionLabel8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel8.Location = New System.Drawing.Point(12, 56)
        Me.CaptionLabel8.Name = "Label46"
        Me.CaptionLabel8.Size = New System.Drawing.Size(41, 12)
        Me.CaptionLabel8.TabIndex = 38
        Me.CaptionLabel8.Text = "輝点色"
        '
        'OptionCheck1
        '
        Me.OptionCheck1.AutoSize = True
        Me.OptionCheck1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OptionCheck1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionCheck1.Location = New System.Drawing.Point(11, 23)
        Me.OptionCheck1.Name = "RadarVisibleCheckBox"
        Me.OptionCheck1.Size = New System.Drawing.Size(48, 16)
        Me.OptionCheck1.TabIndex = 1
        Me.OptionCheck1.Text = "表示"
        Me.OptionCheck1.UseVisualStyleBackColor = True
        '
        'CaptionLabel44
        '
        Me.CaptionLabel44.AutoSize = True
        Me.CaptionLabel44.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel44.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel44.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel44.Location = New System.Drawing.Point(121, 116)
        Me.CaptionLabel44.Name = "Label62"
        Me.CaptionLabel44.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel44.TabIndex = 5
        Me.CaptionLabel44.Text = "狭"
        '
        'ActionsGroup
        '
        Me.ActionsGroup.Controls.Add(Me.ImportButton)
        Me.ActionsGroup.Controls.Add(Me.ImportLabel)
        Me.ActionsGroup.Controls.Add(Me.ImportStatusLabel)
        Me.ActionsGroup.Controls.Add(Me.PreserveCheckBox)
        Me.ActionsGroup.ForeColor = System.Drawing.Color.Firebrick
        Me.ActionsGroup.Location = New System.Drawing.Point(7, 1274)
        Me.ActionsGroup.Name = "GroupBox8"
        Me.ActionsGroup.Size = New System.Drawing.Size(359, 90)
        Me.ActionsGroup.TabIndex = 27
        Me.ActionsGroup.TabStop = False
        Me.ActionsGroup.Text = "センターガイド"
        '
        'ImportButton
        '
        Me.ImportButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ImportButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ImportButton.Location = New System.Drawing.Point(97, 46)
        Me.ImportButton.Name = "CenterGuideColorButton"
        Me.ImportButton.Size = New System.Drawing.Size(65, 32)
        Me.ImportButton.TabIndex = 40
        Me.ImportButton.Text = "選択"
        Me.ImportButton.UseVisualStyleBackColor = True
        '
        'ImportLabel
        '
        Me.ImportLabel.AutoSize = True
        Me.ImportLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ImportLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ImportLabel.Location = New System.Drawing.Point(168, 56)
        Me.ImportLabel.Name = "CenterGuideColorLabel"
        Me.ImportLabel.Size = New System.Drawing.Size(41, 12)
        Me.ImportLabel.TabIndex = 39
        Me.ImportLabel.Text = "背景色"
        '
        'ImportStatusLabel
        '
        Me.ImportStatusLabel.AutoSize = True
        Me.ImportStatusLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ImportStatusLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ImportStatusLabel.Location = New System.Drawing.Point(12, 56)
        Me.ImportStatusLabel.Name = "Label44"
        Me.ImportStatusLabel.Size = New System.Drawing.Size(17, 12)
        Me.ImportStatusLabel.TabIndex = 38
        Me.ImportStatusLabel.Text = "色"
        '
        'PreserveCheckBox
        '
        Me.PreserveCheckBox.AutoSize = True
        Me.PreserveCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PreserveCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PreserveCheckBox.Location = New System.Drawing.Point(11, 23)
        Me.PreserveCheckBox.Name = "CenterGuideVisibleCheckBox"
        Me.PreserveCheckBox.Size = New System.Drawing.Size(48, 16)
        Me.PreserveCheckBox.TabIndex = 1
        Me.PreserveCheckBox.Text = "表示"
        Me.PreserveCheckBox.UseVisualStyleBackColor = True
        '
        'CaptionLabel45
        '
        Me.CaptionLabel45.AutoSize = True
        Me.CaptionLabel45.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel45.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel45.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel45.Location = New System.Drawing.Point(121, 65)
        Me.CaptionLabel45.Name = "Label60"
        Me.CaptionLabel45.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel45.TabIndex = 5
        Me.CaptionLabel45.Text = "狭"
        '
        'MarginGroup
        '
        Me.MarginGroup.Controls.Add(Me.OpenButton)
        Me.MarginGroup.Controls.Add(Me.LanguageLabel)
        Me.MarginGroup.Controls.Add(Me.ThemeLabel)
        Me.MarginGroup.Controls.Add(Me.ThemeComboBox)
        Me.MarginGroup.Controls.Add(Me.FontLabel)
        Me.MarginGroup.Controls.Add(Me.FontButton)
        Me.MarginGroup.Controls.Add(Me.ColorLabel)
        Me.MarginGroup.Controls.Add(Me.ShadowLabel)
        Me.MarginGroup.Controls.Add(Me.UndoButton)
        Me.MarginGroup.Controls.Add(Me.HistoryLabel)
        Me.MarginGroup.Controls.Add(Me.TimeoutLabel)
        Me.MarginGroup.ForeColor = System.Drawing.Color.Firebrick
        Me.MarginGroup.Location = New System.Drawing.Point(6, 1099)
        Me.MarginGroup.Name = "GroupBox7"
        Me.MarginGroup.Size = New System.Drawing.Size(358, 160)
        Me.MarginGroup.TabIndex = 26
        Me.MarginGroup.TabStop = False
        Me.MarginGroup.Text = "テンキー枠"
        '
        'OpenButton
        '
        Me.OpenButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OpenButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OpenButton.Location = New System.Drawing.Point(93, 122)
        Me.OpenButton.Name = "TenkeyGuideFontButton"
        Me.OpenButton.Size = New System.Drawing.Size(65, 32)
        Me.OpenButton.TabIndex = 48
        Me.OpenButton.Text = "選択"
        Me.OpenButton.UseVisualStyleBackColor = True
        '
        'LanguageLabel
        '
        Me.LanguageLabel.AutoSize = True
        Me.LanguageLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LanguageLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LanguageLabel.Location = New System.Drawing.Point(164, 132)
        Me.LanguageLabel.Name = "TenkeyGuideFontLabel"
        Me.LanguageLabel.Size = New System.Drawing.Size(41, 12)
        Me.LanguageLabel.TabIndex = 47
        Me.LanguageLabel.Text = "背景色"
        '
        'ThemeLabel
        '
        Me.ThemeLabel.AutoSize = True
        Me.ThemeLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ThemeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThemeLabel.Location = New System.Drawing.Point(8, 132)
        Me.ThemeLabel.Name = "Label42"
        Me.ThemeLabel.Size = New System.Drawing.Size(38, 12)
        Me.ThemeLabel.TabIndex = 46
        Me.ThemeLabel.Text = "フォント"
        '
        'ThemeComboBox
        '
        Me.ThemeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ThemeComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ThemeComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ThemeComboBox.FormattingEnabled = True
        Me.ThemeComboBox.Location = New System.Drawing.Point(93, 96)
        Me.ThemeComboBox.Name = "TenkeyGuideTypeComboBox"
        Me.ThemeComboBox.Size = New System.Drawing.Size(133, 20)
        Me.ThemeComboBox.TabIndex = 45
        '
        'FontLabel
        '
        Me.FontLabel.AutoSize = True
        Me.FontLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FontLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FontLabel.Location = New System.Drawing.Point(10, 100)
        Me.FontLabel.Name = "Label40"
        Me.FontLabel.Size = New System.Drawing.Size(81, 12)
        Me.FontLabel.TabIndex = 44
        Me.FontLabel.Text = "ガイド文字形式"
        '
        'FontButton
        '
        Me.FontButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FontButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FontButton.Location = New System.Drawing.Point(93, 58)
        Me.FontButton.Name = "TenkeyEvenNumberColorButton"
        Me.FontButton.Size = New System.Drawing.Size(65, 32)
        Me.FontButton.TabIndex = 43
        Me.FontButton.Text = "選択"
        Me.FontButton.UseVisualStyleBackColor = True
        '
        'ColorLabel
        '
        Me.ColorLabel.AutoSize = True
        Me.ColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ColorLabel.Location = New System.Drawing.Point(164, 68)
        Me.ColorLabel.Name = "TenkeyEvenNumberColorLabel"
        Me.ColorLabel.Size = New System.Drawing.Size(41, 12)
        Me.ColorLabel.TabIndex = 42
        Me.ColorLabel.Text = "背景色"
        '
        'ShadowLabel
        '
        Me.ShadowLabel.AutoSize = True
        Me.ShadowLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ShadowLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ShadowLabel.Location = New System.Drawing.Point(8, 68)
        Me.ShadowLabel.Name = "Label39"
        Me.ShadowLabel.Size = New System.Drawing.Size(41, 12)
        Me.ShadowLabel.TabIndex = 41
        Me.ShadowLabel.Text = "偶数色"
        '
        'UndoButton
        '
        Me.UndoButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.UndoButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UndoButton.Location = New System.Drawing.Point(93, 20)
        Me.UndoButton.Name = "TenkeyOddNumberColorButton"
        Me.UndoButton.Size = New System.Drawing.Size(65, 32)
        Me.UndoButton.TabIndex = 40
        Me.UndoButton.Text = "選択"
        Me.UndoButton.UseVisualStyleBackColor = True
        '
        'HistoryLabel
        '
        Me.HistoryLabel.AutoSize = True
        Me.HistoryLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HistoryLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HistoryLabel.Location = New System.Drawing.Point(164, 30)
        Me.HistoryLabel.Name = "TenkeyOddNumberColorLabel"
        Me.HistoryLabel.Size = New System.Drawing.Size(41, 12)
        Me.HistoryLabel.TabIndex = 39
        Me.HistoryLabel.Text = "背景色"
        '
        'TimeoutLabel
        '
        Me.TimeoutLabel.AutoSize = True
        Me.TimeoutLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TimeoutLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TimeoutLabel.Location = New System.Drawing.Point(8, 30)
        Me.TimeoutLabel.Name = "Label37"
        Me.TimeoutLabel.Size = New System.Drawing.Size(41, 12)
        Me.TimeoutLabel.TabIndex = 38
        Me.TimeoutLabel.Text = "奇数色"
        '
        'TimeoutGroup
        '
        Me.TimeoutGroup.Controls.Add(Me.LayoutComboBox)
        Me.TimeoutGroup.Controls.Add(Me.LayoutLabel)
        Me.TimeoutGroup.Controls.Add(Me.RefreshButton)
        Me.TimeoutGroup.Controls.Add(Me.RateLabel)
        Me.TimeoutGroup.Controls.Add(Me.UnitLabel)
        Me.TimeoutGroup.Controls.Add(Me.ExportButton)
        Me.TimeoutGroup.Controls.Add(Me.ExportLabel)
        Me.TimeoutGroup.Controls.Add(Me.ExportPathLabel)
        Me.TimeoutGroup.Controls.Add(Me.ConfirmCheckBox)
        Me.TimeoutGroup.ForeColor = System.Drawing.Color.Firebrick
        Me.TimeoutGroup.Location = New System.Drawing.Point(4, 922)
        Me.TimeoutGroup.Name = "GroupBox6"
        Me.TimeoutGroup.Size = New System.Drawing.Size(360, 163)
        Me.TimeoutGroup.TabIndex = 25
        Me.TimeoutGroup.TabStop = False
        Me.TimeoutGroup.Text = "レイヤータイトル"
        '
        'LayoutComboBox
        '
        Me.LayoutComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LayoutComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LayoutComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LayoutComboBox.FormattingEnabled = True
        Me.LayoutComboBox.Location = New System.Drawing.Point(95, 130)
        Me.LayoutComboBox.Name = "LayerTitleDirectionComboBox"
        Me.LayoutComboBox.Size = New System.Drawing.Size(133, 20)
        Me.LayoutComboBox.TabIndex = 39
        '
        'LayoutLabel
        '
        Me.LayoutLabel.AutoSize = True
        Me.LayoutLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LayoutLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LayoutLabel.Location = New System.Drawing.Point(12, 134)
        Me.LayoutLabel.Name = "Label31"
        Me.LayoutLabel.Size = New System.Drawing.Size(53, 12)
        Me.LayoutLabel.TabIndex = 38
        Me.LayoutLabel.Text = "表示位置"
        '
        'RefreshButton
        '
        Me.RefreshButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RefreshButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RefreshButton.Location = New System.Drawing.Point(95, 92)
        Me.RefreshButton.Name = "LayerTitleForeColorButton"
        Me.RefreshButton.Size = New System.Drawing.Size(65, 32)
        Me.RefreshButton.TabIndex = 37
        Me.RefreshButton.Text = "選択"
        Me.RefreshButton.UseVisualStyleBackColor = True
        '
        'RateLabel
        '
        Me.RateLabel.AutoSize = True
        Me.RateLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RateLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RateLabel.Location = New System.Drawing.Point(166, 102)
        Me.RateLabel.Name = "LayerTitleForeColorLabel"
        Me.RateLabel.Size = New System.Drawing.Size(41, 12)
        Me.RateLabel.TabIndex = 36
        Me.RateLabel.Text = "背景色"
        '
        'UnitLabel
        '
        Me.UnitLabel.AutoSize = True
        Me.UnitLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.UnitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitLabel.Location = New System.Drawing.Point(10, 102)
        Me.UnitLabel.Name = "Label34"
        Me.UnitLabel.Size = New System.Drawing.Size(41, 12)
        Me.UnitLabel.TabIndex = 35
        Me.UnitLabel.Text = "前景色"
        '
        'ExportButton
        '
        Me.ExportButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExportButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExportButton.Location = New System.Drawing.Point(95, 54)
        Me.ExportButton.Name = "LayerTitleFontButton"
        Me.ExportButton.Size = New System.Drawing.Size(65, 32)
        Me.ExportButton.TabIndex = 34
        Me.ExportButton.Text = "選択"
        Me.ExportButton.UseVisualStyleBackColor = True
        '
        'ExportLabel
        '
        Me.ExportLabel.AutoSize = True
        Me.ExportLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExportLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExportLabel.Location = New System.Drawing.Point(166, 64)
        Me.ExportLabel.Name = "LayerTitleFontLabel"
        Me.ExportLabel.Size = New System.Drawing.Size(41, 12)
        Me.ExportLabel.TabIndex = 33
        Me.ExportLabel.Text = "背景色"
        '
        'ExportPathLabel
        '
        Me.ExportPathLabel.AutoSize = True
        Me.ExportPathLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExportPathLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExportPathLabel.Location = New System.Drawing.Point(10, 64)
        Me.ExportPathLabel.Name = "Label36"
        Me.ExportPathLabel.Size = New System.Drawing.Size(38, 12)
        Me.ExportPathLabel.TabIndex = 32
        Me.ExportPathLabel.Text = "フォント"
        '
        'ConfirmCheckBox
        '
        Me.ConfirmCheckBox.AutoSize = True
        Me.ConfirmCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ConfirmCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ConfirmCheckBox.Location = New System.Drawing.Point(11, 27)
        Me.ConfirmCheckBox.Name = "LayerTitleVisibleCheckBox"
        Me.ConfirmCheckBox.Size = New System.Drawing.Size(48, 16)
        Me.ConfirmCheckBox.TabIndex = 0
        Me.ConfirmCheckBox.Text = "表示"
        Me.ConfirmCheckBox.UseVisualStyleBackColor = True
        '
        'BorderGroup
        '
        Me.BorderGroup.Controls.Add(Me.EncodingComboBox)
        Me.BorderGroup.Controls.Add(Me.EncodingLabel)
        Me.BorderGroup.Controls.Add(Me.HelpButton)
        Me.BorderGroup.Controls.Add(Me.VersionLabel)
        Me.BorderGroup.Controls.Add(Me.BuildLabel)
        Me.BorderGroup.Controls.Add(Me.CloseButton)
        Me.BorderGroup.Controls.Add(Me.CopyrightLabel)
        Me.BorderGroup.Controls.Add(Me.AuthorLabel)
        Me.BorderGroup.Controls.Add(Me.PrintButton)
        Me.BorderGroup.Controls.Add(Me.PrintLabel)
        Me.BorderGroup.Controls.Add(Me.PrintStatusLabel)
        Me.BorderGroup.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BorderGroup.ForeColor = System.Drawing.Color.Firebrick
        Me.BorderGroup.Location = New System.Drawing.Point(0, 747)
        Me.BorderGroup.Name = "GroupBox5"
        Me.BorderGroup.Size = New System.Drawing.Size(361, 170)
        Me.BorderGroup.TabIndex = 24
        Me.BorderGroup.TabStop = False
        Me.BorderGroup.Text = "ツールチップ"
        '
        'EncodingComboBox
        '
        Me.EncodingComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EncodingComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.EncodingComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EncodingComboBox.FormattingEnabled = True
        Me.EncodingComboBox.Location = New System.Drawing.Point(96, 135)
        Me.EncodingComboBox.Name = "CaptionDefaultKindComboBox"
        Me.EncodingComboBox.Size = New System.Drawing.Size(133, 20)
        Me.EncodingComboBox.TabIndex = 33
        '
        'EncodingLabel
        '
        Me.EncodingLabel.AutoSize = True
        Me.EncodingLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.EncodingLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EncodingLabel.Location = New System.Drawing.Point(13, 139)
        Me.EncodingLabel.Name = "Label30"
        Me.EncodingLabel.Size = New System.Drawing.Size(53, 12)
        Me.EncodingLabel.TabIndex = 32
        Me.EncodingLabel.Text = "表示形式"
        '
        'HelpButton
        '
        Me.HelpButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HelpButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HelpButton.Location = New System.Drawing.Point(96, 97)
        Me.HelpButton.Name = "CaptionForeColorButton"
        Me.HelpButton.Size = New System.Drawing.Size(65, 32)
        Me.HelpButton.TabIndex = 31
        Me.HelpButton.Text = "選択"
        Me.HelpButton.UseVisualStyleBackColor = True
        '
        'VersionLabel
        '
        Me.VersionLabel.AutoSize = True
        Me.VersionLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.VersionLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VersionLabel.Location = New System.Drawing.Point(167, 107)
        Me.VersionLabel.Name = "CaptionForeColorLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(41, 12)
        Me.VersionLabel.TabIndex = 30
        Me.VersionLabel.Text = "背景色"
        '
        'BuildLabel
        '
        Me.BuildLabel.AutoSize = True
        Me.BuildLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BuildLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BuildLabel.Location = New System.Drawing.Point(11, 107)
        Me.BuildLabel.Name = "Label29"
        Me.BuildLabel.Size = New System.Drawing.Size(41, 12)
        Me.BuildLabel.TabIndex = 29
        Me.BuildLabel.Text = "前景色"
        '
        'CloseButton
        '
        Me.CloseButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CloseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CloseButton.Location = New System.Drawing.Point(96, 59)
        Me.CloseButton.Name = "CaptionBackColorButton"
        Me.CloseButton.Size = New System.Drawing.Size(65, 32)
        Me.CloseButton.TabIndex = 28
        Me.CloseButton.Text = "選択"
        Me.CloseButton.UseVisualStyleBackColor = True
        '
        'CopyrightLabel
        '
        Me.CopyrightLabel.AutoSize = True
        Me.CopyrightLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CopyrightLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CopyrightLabel.Location = New System.Drawing.Point(167, 69)
        Me.CopyrightLabel.Name = "CaptionBackColorLabel"
        Me.CopyrightLabel.Size = New System.Drawing.Size(41, 12)
        Me.CopyrightLabel.TabIndex = 27
        Me.CopyrightLabel.Text = "背景色"
        '
        'AuthorLabel
        '
        Me.AuthorLabel.AutoSize = True
        Me.AuthorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AuthorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AuthorLabel.Location = New System.Drawing.Point(11, 69)
        Me.AuthorLabel.Name = "Label27"
        Me.AuthorLabel.Size = New System.Drawing.Size(41, 12)
        Me.AuthorLabel.TabIndex = 26
        Me.AuthorLabel.Text = "背景色"
        '
        'PrintButton
        '
        Me.PrintButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PrintButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrintButton.Location = New System.Drawing.Point(96, 21)
        Me.PrintButton.Name = "CaptionFontButton"
        Me.PrintButton.Size = New System.Drawing.Size(65, 32)
        Me.PrintButton.TabIndex = 25
        Me.PrintButton.Text = "選択"
        Me.PrintButton.UseVisualStyleBackColor = True
        '
        'PrintLabel
        '
        Me.PrintLabel.AutoSize = True
        Me.PrintLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PrintLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrintLabel.Location = New System.Drawing.Point(167, 31)
        Me.PrintLabel.Name = "CaptionFontLabel"
        Me.PrintLabel.Size = New System.Drawing.Size(41, 12)
        Me.PrintLabel.TabIndex = 24
        Me.PrintLabel.Text = "背景色"
        '
        'PrintStatusLabel
        '
        Me.PrintStatusLabel.AutoSize = True
        Me.PrintStatusLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PrintStatusLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PrintStatusLabel.Location = New System.Drawing.Point(11, 31)
        Me.PrintStatusLabel.Name = "Label25"
        Me.PrintStatusLabel.Size = New System.Drawing.Size(38, 12)
        Me.PrintStatusLabel.TabIndex = 23
        Me.PrintStatusLabel.Text = "フォント"
        '
        'ColorGroup
        '
        Me.ColorGroup.Controls.Add(Me.BrowseButton)
        Me.ColorGroup.Controls.Add(Me.PathLabel)
        Me.ColorGroup.Controls.Add(Me.SizeLabel)
        Me.ColorGroup.Controls.Add(Me.AutoSizeCheckBox)
        Me.ColorGroup.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ColorGroup.ForeColor = System.Drawing.Color.Firebrick
        Me.ColorGroup.Location = New System.Drawing.Point(0, 643)
        Me.ColorGroup.Name = "GroupBox4"
        Me.ColorGroup.Size = New System.Drawing.Size(361, 98)
        Me.ColorGroup.TabIndex = 23
        Me.ColorGroup.TabStop = False
        Me.ColorGroup.Text = "グリッド"
        '
        'BrowseButton
        '
        Me.BrowseButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BrowseButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BrowseButton.Location = New System.Drawing.Point(94, 51)
        Me.BrowseButton.Name = "GridColorButton"
        Me.BrowseButton.Size = New System.Drawing.Size(65, 32)
        Me.BrowseButton.TabIndex = 22
        Me.BrowseButton.Text = "選択"
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'PathLabel
        '
        Me.PathLabel.AutoSize = True
        Me.PathLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PathLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PathLabel.Location = New System.Drawing.Point(165, 61)
        Me.PathLabel.Name = "GridColorLabel"
        Me.PathLabel.Size = New System.Drawing.Size(41, 12)
        Me.PathLabel.TabIndex = 21
        Me.PathLabel.Text = "背景色"
        '
        'SizeLabel
        '
        Me.SizeLabel.AutoSize = True
        Me.SizeLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SizeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SizeLabel.Location = New System.Drawing.Point(9, 61)
        Me.SizeLabel.Name = "Label23"
        Me.SizeLabel.Size = New System.Drawing.Size(61, 12)
        Me.SizeLabel.TabIndex = 20
        Me.SizeLabel.Text = "グリッド線色"
        '
        'AutoSizeCheckBox
        '
        Me.AutoSizeCheckBox.AutoSize = True
        Me.AutoSizeCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AutoSizeCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AutoSizeCheckBox.Location = New System.Drawing.Point(11, 27)
        Me.AutoSizeCheckBox.Name = "GridVisibleCheckBox"
        Me.AutoSizeCheckBox.Size = New System.Drawing.Size(48, 16)
        Me.AutoSizeCheckBox.TabIndex = 0
        Me.AutoSizeCheckBox.Text = "表示"
        Me.AutoSizeCheckBox.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SaveButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SaveButton.Location = New System.Drawing.Point(101, 405)
        Me.SaveButton.Name = "SelectedRectColor2Button"
        Me.SaveButton.Size = New System.Drawing.Size(65, 32)
        Me.SaveButton.TabIndex = 22
        Me.SaveButton.Text = "選択"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'ModeLabel
        '
        Me.ModeLabel.AutoSize = True
        Me.ModeLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ModeLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ModeLabel.Location = New System.Drawing.Point(172, 415)
        Me.ModeLabel.Name = "SelectedRectColor2Label"
        Me.ModeLabel.Size = New System.Drawing.Size(41, 12)
        Me.ModeLabel.TabIndex = 21
        Me.ModeLabel.Text = "背景色"
        '
        'ModeValueLabel
        '
        Me.ModeValueLabel.AutoSize = True
        Me.ModeValueLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ModeValueLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ModeValueLabel.Location = New System.Drawing.Point(5, 415)
        Me.ModeValueLabel.Name = "Label19"
        Me.ModeValueLabel.Size = New System.Drawing.Size(80, 12)
        Me.ModeValueLabel.TabIndex = 20
        Me.ModeValueLabel.Text = "選択時色その２"
        '
        'CancelButton
        '
        Me.CancelButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CancelButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelButton.Location = New System.Drawing.Point(101, 367)
        Me.CancelButton.Name = "SelectedRectColor1Button"
        Me.CancelButton.Size = New System.Drawing.Size(65, 32)
        Me.CancelButton.TabIndex = 19
        Me.CancelButton.Text = "選択"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'PreviewLabel
        '
        Me.PreviewLabel.AutoSize = True
        Me.PreviewLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PreviewLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PreviewLabel.Location = New System.Drawing.Point(172, 377)
        Me.PreviewLabel.Name = "SelectedRectColor1Label"
        Me.PreviewLabel.Size = New System.Drawing.Size(41, 12)
        Me.PreviewLabel.TabIndex = 18
        Me.PreviewLabel.Text = "背景色"
        '
        'PreviewUpDown
        '
        Me.PreviewUpDown.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PreviewUpDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PreviewUpDown.Location = New System.Drawing.Point(101, 27)
        Me.PreviewUpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.PreviewUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.PreviewUpDown.Name = "TipSizePixelTextBox"
        Me.PreviewUpDown.Size = New System.Drawing.Size(37, 19)
        Me.PreviewUpDown.TabIndex = 17
        Me.PreviewUpDown.Value = New Decimal(New Integer() {64, 0, 0, 0})
        '
        'QualityUpDown
        '
        Me.QualityUpDown.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.QualityUpDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.QualityUpDown.Location = New System.Drawing.Point(151, 452)
        Me.QualityUpDown.Maximum = New Decimal(New Integer() {2048, 0, 0, 0})
        Me.QualityUpDown.Minimum = New Decimal(New Integer() {256, 0, 0, 0})
        Me.QualityUpDown.Name = "BitmapThumbnailMaxSizeTextbox"
        Me.QualityUpDown.Size = New System.Drawing.Size(51, 19)
        Me.QualityUpDown.TabIndex = 17
        Me.QualityUpDown.Value = New Decimal(New Integer() {256, 0, 0, 0})
        '
        'CountUpDown
        '
        Me.CountUpDown.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CountUpDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CountUpDown.Location = New System.Drawing.Point(101, 338)
        Me.CountUpDown.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.CountUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.CountUpDown.Name = "RenderingDepthTextbox"
        Me.CountUpDown.Size = New System.Drawing.Size(37, 19)
        Me.CountUpDown.TabIndex = 17
        Me.CountUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'FormatLabel
        '
        Me.FormatLabel.AutoSize = True
        Me.FormatLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormatLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FormatLabel.Location = New System.Drawing.Point(5, 377)
        Me.FormatLabel.Name = "Label16"
        Me.FormatLabel.Size = New System.Drawing.Size(80, 12)
        Me.FormatLabel.TabIndex = 16
        Me.FormatLabel.Text = "選択時色その１"
        '
        'BorderLabel
        '
        Me.BorderLabel.AutoSize = True
        Me.BorderLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BorderLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BorderLabel.Location = New System.Drawing.Point(5, 454)
        Me.BorderLabel.Name = "Label21"
        Me.BorderLabel.Size = New System.Drawing.Size(131, 12)
        Me.BorderLabel.TabIndex = 16
        Me.BorderLabel.Text = "サムネイル画像最大サイズ"
        '
        'QualityLabel
        '
        Me.QualityLabel.AutoSize = True
        Me.QualityLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.QualityLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.QualityLabel.Location = New System.Drawing.Point(3, 29)
        Me.QualityLabel.Name = "Label20"
        Me.QualityLabel.Size = New System.Drawing.Size(83, 12)
        Me.QualityLabel.TabIndex = 16
        Me.QualityLabel.Text = "基準チップサイズ"
        '
        'CountLabel
        '
        Me.CountLabel.AutoSize = True
        Me.CountLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CountLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CountLabel.Location = New System.Drawing.Point(5, 340)
        Me.CountLabel.Name = "Label15"
        Me.CountLabel.Size = New System.Drawing.Size(65, 12)
        Me.CountLabel.TabIndex = 16
        Me.CountLabel.Text = "描画階層数"
        '
        'LimitLabel
        '
        Me.LimitLabel.AutoSize = True
        Me.LimitLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LimitLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LimitLabel.Location = New System.Drawing.Point(3, 302)
        Me.LimitLabel.Name = "Label14"
        Me.LimitLabel.Size = New System.Drawing.Size(54, 12)
        Me.LimitLabel.TabIndex = 15
        Me.LimitLabel.Text = "フォグ深度"
        '
        'LimitTrackBar
        '
        Me.LimitTrackBar.Location = New System.Drawing.Point(138, 287)
        Me.LimitTrackBar.Maximum = 63
        Me.LimitTrackBar.Name = "FogDensityBar"
        Me.LimitTrackBar.Size = New System.Drawing.Size(222, 45)
        Me.LimitTrackBar.TabIndex = 14
        Me.LimitTrackBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.LimitTrackBar.Value = 15
        '
        'ScaleLabel
        '
        Me.ScaleLabel.AutoSize = True
        Me.ScaleLabel.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ScaleLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ScaleLabel.Location = New System.Drawing.Point(3, 251)
        Me.ScaleLabel.Name = "Label13"
        Me.ScaleLabel.Size = New System.Drawing.Size(86, 11)
        Me.ScaleLabel.TabIndex = 13
        Me.ScaleLabel.Text = "パース中心縦位置"
        '
        'ScaleTrackBar
        '
        Me.ScaleTrackBar.Location = New System.Drawing.Point(138, 236)
        Me.ScaleTrackBar.Maximum = 19
        Me.ScaleTrackBar.Minimum = 1
        Me.ScaleTrackBar.Name = "PerspectiveYRatioBar"
        Me.ScaleTrackBar.Size = New System.Drawing.Size(222, 45)
        Me.ScaleTrackBar.TabIndex = 12
        Me.ScaleTrackBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ScaleTrackBar.Value = 10
        '
        'OffsetLabel
        '
        Me.OffsetLabel.AutoSize = True
        Me.OffsetLabel.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OffsetLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OffsetLabel.Location = New System.Drawing.Point(3, 210)
        Me.OffsetLabel.Name = "Label12"
        Me.OffsetLabel.Size = New System.Drawing.Size(86, 11)
        Me.OffsetLabel.TabIndex = 11
        Me.OffsetLabel.Text = "パース中心横位置"
        '
        'OffsetTrackBar
        '
        Me.OffsetTrackBar.Location = New System.Drawing.Point(138, 195)
        Me.OffsetTrackBar.Maximum = 19
        Me.OffsetTrackBar.Minimum = 1
        Me.OffsetTrackBar.Name = "PerspectiveXRatioBar"
        Me.OffsetTrackBar.Size = New System.Drawing.Size(222, 45)
        Me.OffsetTrackBar.TabIndex = 10
        Me.OffsetTrackBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.OffsetTrackBar.Value = 10
        '
        'GainLabel
        '
        Me.GainLabel.AutoSize = True
        Me.GainLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GainLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GainLabel.Location = New System.Drawing.Point(3, 170)
        Me.GainLabel.Name = "Label11"
        Me.GainLabel.Size = New System.Drawing.Size(58, 12)
        Me.GainLabel.TabIndex = 9
        Me.GainLabel.Text = "パース強度"
        '
        'GainTrackBar
        '
        Me.GainTrackBar.Location = New System.Drawing.Point(138, 155)
        Me.GainTrackBar.Maximum = 40
        Me.GainTrackBar.Minimum = 1
        Me.GainTrackBar.Name = "PerspectivePowerBar"
        Me.GainTrackBar.Size = New System.Drawing.Size(222, 45)
        Me.GainTrackBar.TabIndex = 8
        Me.GainTrackBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.GainTrackBar.Value = 5
        '
        'TintLabel
        '
        Me.TintLabel.AutoSize = True
        Me.TintLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TintLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TintLabel.Location = New System.Drawing.Point(3, 66)
        Me.TintLabel.Name = "Label10"
        Me.TintLabel.Size = New System.Drawing.Size(54, 12)
        Me.TintLabel.TabIndex = 7
        Me.TintLabel.Text = "チップ間隔"
        '
        'TintTrackBar
        '
        Me.TintTrackBar.Location = New System.Drawing.Point(138, 51)
        Me.TintTrackBar.Maximum = 50
        Me.TintTrackBar.Name = "IconMerginPixelBar"
        Me.TintTrackBar.Size = New System.Drawing.Size(223, 45)
        Me.TintTrackBar.TabIndex = 6
        Me.TintTrackBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TintTrackBar.Value = 5
        '
        'WidthLabel
        '
        Me.WidthLabel.AutoSize = True
        Me.WidthLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.WidthLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WidthLabel.Location = New System.Drawing.Point(4, 117)
        Me.WidthLabel.Name = "Label9"
        Me.WidthLabel.Size = New System.Drawing.Size(62, 12)
        Me.WidthLabel.TabIndex = 5
        Me.WidthLabel.Text = "奥行き間隔"
        '
        'WidthTrackBar
        '
        Me.WidthTrackBar.Location = New System.Drawing.Point(138, 102)
        Me.WidthTrackBar.Maximum = 30
        Me.WidthTrackBar.Minimum = 1
        Me.WidthTrackBar.Name = "TipSpanZBar"
        Me.WidthTrackBar.Size = New System.Drawing.Size(223, 45)
        Me.WidthTrackBar.TabIndex = 4
        Me.WidthTrackBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.WidthTrackBar.Value = 10
        '
        'DetailsGroup
        '
        Me.DetailsGroup.Controls.Add(Me.CaptionLabel26)
        Me.DetailsGroup.Controls.Add(Me.CaptionLabel27)
        Me.DetailsGroup.Controls.Add(Me.CaptionLabel28)
        Me.DetailsGroup.Controls.Add(Me.NameTextBox)
        Me.DetailsGroup.Controls.Add(Me.ResetButton)
        Me.DetailsGroup.Controls.Add(Me.ApplyButton)
        Me.DetailsGroup.Controls.Add(Me.TitleLabel)
        Me.DetailsGroup.Controls.Add(Me.SubtitleLabel)
        Me.DetailsGroup.Controls.Add(Me.StatusLabel)
        Me.DetailsGroup.Controls.Add(Me.EnableCheckBox)
        Me.DetailsGroup.Controls.Add(Me.CaptionLabel46)
        Me.DetailsGroup.Controls.Add(Me.CaptionLabel47)
        Me.DetailsGroup.Controls.Add(Me.CaptionLabel48)
        Me.DetailsGroup.Controls.Add(Me.CaptionLabel49)
        Me.DetailsGroup.Controls.Add(Me.HintLabel)
        Me.DetailsGroup.Controls.Add(Me.CaptionLabel50)
        Me.DetailsGroup.Controls.Add(Me.CaptionLabel51)
        Me.DetailsGroup.Controls.Add(Me.NoteLabel)
        Me.DetailsGroup.Controls.Add(Me.ValueLabel)
        Me.DetailsGroup.Controls.Add(Me.VolumeTrackBar)
        Me.DetailsGroup.Controls.Add(Me.BrightnessTrackBar)
        Me.DetailsGroup.Controls.Add(Me.ContrastTrackBar)
        Me.DetailsGroup.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DetailsGroup.ForeColor = System.Drawing.Color.Firebrick
        Me.DetailsGroup.Location = New System.Drawing.Point(7, 308)
        Me.DetailsGroup.Name = "GroupBox2"
        Me.DetailsGroup.Size = New System.Drawing.Size(375, 256)
        Me.DetailsGroup.TabIndex = 1
        Me.DetailsGroup.TabStop = False
        Me.DetailsGroup.Text = "ランチャーデザイン"
        '
        'CaptionLabel26
        '
        Me.CaptionLabel26.AutoSize = True
        Me.CaptionLabel26.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel26.Location = New System.Drawing.Point(93, 113)
        Me.CaptionLabel26.Name = "BackGroundOpacityLabel"
        Me.CaptionLabel26.Size = New System.Drawing.Size(34, 15)
        Me.CaptionLabel26.TabIndex = 8
        Me.CaptionLabel26.Text = "1.00"
        '
        'CaptionLabel27
        '
        Me.CaptionLabel27.AutoSize = True
        Me.CaptionLabel27.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel27.Location = New System.Drawing.Point(101, 72)
        Me.CaptionLabel27.Name = "BackGroundSizeYLabel"
        Me.CaptionLabel27.Size = New System.Drawing.Size(26, 15)
        Me.CaptionLabel27.TabIndex = 7
        Me.CaptionLabel27.Text = "1.0"
        '
        'CaptionLabel28
        '
        Me.CaptionLabel28.AutoSize = True
        Me.CaptionLabel28.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel28.Location = New System.Drawing.Point(102, 30)
        Me.CaptionLabel28.Name = "BackGroundSizeXLabel"
        Me.CaptionLabel28.Size = New System.Drawing.Size(26, 15)
        Me.CaptionLabel28.TabIndex = 6
        Me.CaptionLabel28.Text = "1.0"
        '
        'NameTextBox
        '
        Me.NameTextBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NameTextBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NameTextBox.Location = New System.Drawing.Point(62, 218)
        Me.NameTextBox.Name = "BackGroundPictureFileNameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(273, 19)
        Me.NameTextBox.TabIndex = 5
        '
        'ResetButton
        '
        Me.ResetButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ResetButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ResetButton.Location = New System.Drawing.Point(62, 149)
        Me.ResetButton.Name = "BackGroundBackColorButon"
        Me.ResetButton.Size = New System.Drawing.Size(65, 32)
        Me.ResetButton.TabIndex = 4
        Me.ResetButton.Text = "選択"
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'ApplyButton
        '
        Me.ApplyButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ApplyButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ApplyButton.Location = New System.Drawing.Point(338, 216)
        Me.ApplyButton.Name = "BackGroundPictureFileNameButton"
        Me.ApplyButton.Size = New System.Drawing.Size(31, 21)
        Me.ApplyButton.TabIndex = 4
        Me.ApplyButton.Text = "..."
        Me.ApplyButton.UseVisualStyleBackColor = True
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TitleLabel.Location = New System.Drawing.Point(133, 159)
        Me.TitleLabel.Name = "BackGroundBackColorLabel"
        Me.TitleLabel.Size = New System.Drawing.Size(41, 12)
        Me.TitleLabel.TabIndex = 3
        Me.TitleLabel.Text = "背景色"
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.AutoSize = True
        Me.SubtitleLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SubtitleLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SubtitleLabel.Location = New System.Drawing.Point(3, 221)
        Me.SubtitleLabel.Name = "Label8"
        Me.SubtitleLabel.Size = New System.Drawing.Size(53, 12)
        Me.SubtitleLabel.TabIndex = 3
        Me.SubtitleLabel.Text = "背景画像"
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StatusLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StatusLabel.Location = New System.Drawing.Point(3, 159)
        Me.StatusLabel.Name = "Label6"
        Me.StatusLabel.Size = New System.Drawing.Size(41, 12)
        Me.StatusLabel.TabIndex = 3
        Me.StatusLabel.Text = "背景色"
        '
        'EnableCheckBox
        '
        Me.EnableCheckBox.AutoSize = True
        Me.EnableCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.EnableCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.EnableCheckBox.Location = New System.Drawing.Point(5, 190)
        Me.EnableCheckBox.Name = "BackGroundUseScreenshotCheckBox"
        Me.EnableCheckBox.Size = New System.Drawing.Size(197, 16)
        Me.EnableCheckBox.TabIndex = 2
        Me.EnableCheckBox.Text = "スクリーンショットによる背景擬似透過"
        Me.EnableCheckBox.UseVisualStyleBackColor = True
        '
        'CaptionLabel46
        '
        Me.CaptionLabel46.AutoSize = True
        Me.CaptionLabel46.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel46.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel46.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel46.Location = New System.Drawing.Point(355, 114)
        Me.CaptionLabel46.Name = "Label57"
        Me.CaptionLabel46.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel46.TabIndex = 5
        Me.CaptionLabel46.Text = "不"
        '
        'CaptionLabel47
        '
        Me.CaptionLabel47.AutoSize = True
        Me.CaptionLabel47.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel47.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel47.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel47.Location = New System.Drawing.Point(355, 74)
        Me.CaptionLabel47.Name = "Label53"
        Me.CaptionLabel47.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel47.TabIndex = 5
        Me.CaptionLabel47.Text = "大"
        '
        'CaptionLabel48
        '
        Me.CaptionLabel48.AutoSize = True
        Me.CaptionLabel48.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel48.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel48.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel48.Location = New System.Drawing.Point(355, 32)
        Me.CaptionLabel48.Name = "Label47"
        Me.CaptionLabel48.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel48.TabIndex = 5
        Me.CaptionLabel48.Text = "大"
        '
        'CaptionLabel49
        '
        Me.CaptionLabel49.AutoSize = True
        Me.CaptionLabel49.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel49.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel49.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel49.Location = New System.Drawing.Point(126, 114)
        Me.CaptionLabel49.Name = "Label55"
        Me.CaptionLabel49.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel49.TabIndex = 5
        Me.CaptionLabel49.Text = "透"
        '
        'HintLabel
        '
        Me.HintLabel.AutoSize = True
        Me.HintLabel.Font = New System.Drawing.Font("MS UI Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HintLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HintLabel.Location = New System.Drawing.Point(3, 116)
        Me.HintLabel.Name = "Label5"
        Me.HintLabel.Size = New System.Drawing.Size(90, 11)
        Me.HintLabel.TabIndex = 3
        Me.HintLabel.Text = "ランチャー不透明度"
        '
        'CaptionLabel50
        '
        Me.CaptionLabel50.AutoSize = True
        Me.CaptionLabel50.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel50.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel50.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel50.Location = New System.Drawing.Point(126, 74)
        Me.CaptionLabel50.Name = "Label50"
        Me.CaptionLabel50.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel50.TabIndex = 5
        Me.CaptionLabel50.Text = "小"
        '
        'CaptionLabel51
        '
        Me.CaptionLabel51.AutoSize = True
        Me.CaptionLabel51.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel51.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel51.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel51.Location = New System.Drawing.Point(126, 32)
        Me.CaptionLabel51.Name = "Label45"
        Me.CaptionLabel51.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel51.TabIndex = 5
        Me.CaptionLabel51.Text = "小"
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = True
        Me.NoteLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NoteLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NoteLabel.Location = New System.Drawing.Point(4, 75)
        Me.NoteLabel.Name = "Label4"
        Me.NoteLabel.Size = New System.Drawing.Size(90, 12)
        Me.NoteLabel.TabIndex = 3
        Me.NoteLabel.Text = "ランチャー縦サイズ"
        '
        'ValueLabel
        '
        Me.ValueLabel.AutoSize = True
        Me.ValueLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ValueLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ValueLabel.Location = New System.Drawing.Point(4, 33)
        Me.ValueLabel.Name = "Label3"
        Me.ValueLabel.Size = New System.Drawing.Size(90, 12)
        Me.ValueLabel.TabIndex = 3
        Me.ValueLabel.Text = "ランチャー横サイズ"
        '
        'VolumeTrackBar
        '
        Me.VolumeTrackBar.Location = New System.Drawing.Point(144, 100)
        Me.VolumeTrackBar.Maximum = 50
        Me.VolumeTrackBar.Minimum = 1
        Me.VolumeTrackBar.Name = "BackGroundOpacityBar"
        Me.VolumeTrackBar.Size = New System.Drawing.Size(214, 45)
        Me.VolumeTrackBar.TabIndex = 2
        Me.VolumeTrackBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.VolumeTrackBar.Value = 10
        '
        'BrightnessTrackBar
        '
        Me.BrightnessTrackBar.Location = New System.Drawing.Point(144, 60)
        Me.BrightnessTrackBar.Minimum = 1
        Me.BrightnessTrackBar.Name = "BackGroundSizeYBar"
        Me.BrightnessTrackBar.Size = New System.Drawing.Size(214, 45)
        Me.BrightnessTrackBar.TabIndex = 2
        Me.BrightnessTrackBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.BrightnessTrackBar.Value = 10
        '
        'ContrastTrackBar
        '
        Me.ContrastTrackBar.Location = New System.Drawing.Point(144, 18)
        Me.ContrastTrackBar.Minimum = 1
        Me.ContrastTrackBar.Name = "BackGroundSizeXBar"
        Me.ContrastTrackBar.Size = New System.Drawing.Size(214, 45)
        Me.ContrastTrackBar.TabIndex = 2
        Me.ContrastTrackBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ContrastTrackBar.Value = 10
        '
        'OptionsGroup
        '
        Me.OptionsGroup.Controls.Add(Me.CaptionLabel64)
        Me.OptionsGroup.Controls.Add(Me.CaptionLabel65)
        Me.OptionsGroup.Controls.Add(Me.ValueSlider2)
        Me.OptionsGroup.Controls.Add(Me.CaptionLabel66)
        Me.OptionsGroup.Controls.Add(Me.CaptionLabel67)
        Me.OptionsGroup.Controls.Add(Me.CaptionLabel24)
        Me.OptionsGroup.Controls.Add(Me.CaptionLabel25)
        Me.OptionsGroup.Controls.Add(Me.OptionCheck4)
        Me.OptionsGroup.Controls.Add(Me.ShowGridCheckBox)
        Me.OptionsGroup.Controls.Add(Me.SnapCheckBox)
        Me.OptionsGroup.Controls.Add(Me.WrapCheckBox)
        Me.OptionsGroup.Controls.Add(Me.LoopCheckBox)
        Me.OptionsGroup.Controls.Add(Me.SpeedLabel)
        Me.OptionsGroup.Controls.Add(Me.DepthLabel)
        Me.OptionsGroup.Controls.Add(Me.SpeedTrackBar)
        Me.OptionsGroup.Controls.Add(Me.DepthTrackBar)
        Me.OptionsGroup.Controls.Add(Me.CaptionLabel52)
        Me.OptionsGroup.Controls.Add(Me.CaptionLabel53)
        Me.OptionsGroup.Controls.Add(Me.CaptionLabel38)
        Me.OptionsGroup.Controls.Add(Me.CaptionLabel39)
        Me.OptionsGroup.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OptionsGroup.ForeColor = System.Drawing.Color.Firebrick
        Me.OptionsGroup.Location = New System.Drawing.Point(7, 11)
        Me.OptionsGroup.Name = "GroupBox1"
        Me.OptionsGroup.Size = New System.Drawing.Size(375, 291)
        Me.OptionsGroup.TabIndex = 0
        Me.OptionsGroup.TabStop = False
        Me.OptionsGroup.Text = "コントロール"
        '
        'CaptionLabel24
        '
        Me.CaptionLabel24.AutoSize = True
        Me.CaptionLabel24.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel24.Location = New System.Drawing.Point(92, 83)
        Me.CaptionLabel24.Name = "MouseMoveYLabel"
        Me.CaptionLabel24.Size = New System.Drawing.Size(26, 15)
        Me.CaptionLabel24.TabIndex = 4
        Me.CaptionLabel24.Text = "1.0"
        '
        'CaptionLabel25
        '
        Me.CaptionLabel25.AutoSize = True
        Me.CaptionLabel25.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel25.Location = New System.Drawing.Point(92, 36)
        Me.CaptionLabel25.Name = "MouseMoveXLabel"
        Me.CaptionLabel25.Size = New System.Drawing.Size(26, 15)
        Me.CaptionLabel25.TabIndex = 3
        Me.CaptionLabel25.Text = "1.0"
        '
        'OptionCheck4
        '
        Me.OptionCheck4.AutoSize = True
        Me.OptionCheck4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.OptionCheck4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OptionCheck4.Location = New System.Drawing.Point(8, 269)
        Me.OptionCheck4.Name = "KeepLastLayerCheckBox"
        Me.OptionCheck4.Size = New System.Drawing.Size(202, 16)
        Me.OptionCheck4.TabIndex = 2
        Me.OptionCheck4.Text = "表示時、初期表示位置に移動しない"
        Me.OptionCheck4.UseVisualStyleBackColor = True
        '
        'ShowGridCheckBox
        '
        Me.ShowGridCheckBox.AutoSize = True
        Me.ShowGridCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ShowGridCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ShowGridCheckBox.Location = New System.Drawing.Point(7, 244)
        Me.ShowGridCheckBox.Name = "MouseRestoreAxisCheckBox"
        Me.ShowGridCheckBox.Size = New System.Drawing.Size(212, 16)
        Me.ShowGridCheckBox.TabIndex = 2
        Me.ShowGridCheckBox.Text = "ランチャーを閉じた時にマウス位置を復元"
        Me.ShowGridCheckBox.UseVisualStyleBackColor = True
        '
        'SnapCheckBox
        '
        Me.SnapCheckBox.AutoSize = True
        Me.SnapCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SnapCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SnapCheckBox.Location = New System.Drawing.Point(7, 211)
        Me.SnapCheckBox.Name = "MouseInvertedWheelCheckBox"
        Me.SnapCheckBox.Size = New System.Drawing.Size(162, 16)
        Me.SnapCheckBox.TabIndex = 2
        Me.SnapCheckBox.Text = "マウスホイール拡大縮小反転"
        Me.SnapCheckBox.UseVisualStyleBackColor = True
        '
        'WrapCheckBox
        '
        Me.WrapCheckBox.AutoSize = True
        Me.WrapCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.WrapCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WrapCheckBox.Location = New System.Drawing.Point(7, 186)
        Me.WrapCheckBox.Name = "MouseInvertedYCheckBox"
        Me.WrapCheckBox.Size = New System.Drawing.Size(111, 16)
        Me.WrapCheckBox.TabIndex = 2
        Me.WrapCheckBox.Text = "マウス縦移動反転"
        Me.WrapCheckBox.UseVisualStyleBackColor = True
        '
        'LoopCheckBox
        '
        Me.LoopCheckBox.AutoSize = True
        Me.LoopCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LoopCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LoopCheckBox.Location = New System.Drawing.Point(7, 161)
        Me.LoopCheckBox.Name = "MouseInvertedXCheckBox"
        Me.LoopCheckBox.Size = New System.Drawing.Size(111, 16)
        Me.LoopCheckBox.TabIndex = 2
        Me.LoopCheckBox.Text = "マウス横移動反転"
        Me.LoopCheckBox.UseVisualStyleBackColor = True
        '
        'SpeedLabel
        '
        Me.SpeedLabel.AutoSize = True
        Me.SpeedLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SpeedLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SpeedLabel.Location = New System.Drawing.Point(6, 83)
        Me.SpeedLabel.Name = "Label2"
        Me.SpeedLabel.Size = New System.Drawing.Size(80, 12)
        Me.SpeedLabel.TabIndex = 1
        Me.SpeedLabel.Text = "マウス縦移動量"
        '
        'DepthLabel
        '
        Me.DepthLabel.AutoSize = True
        Me.DepthLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DepthLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DepthLabel.Location = New System.Drawing.Point(6, 39)
        Me.DepthLabel.Name = "Label1"
        Me.DepthLabel.Size = New System.Drawing.Size(80, 12)
        Me.DepthLabel.TabIndex = 1
        Me.DepthLabel.Text = "マウス横移動量"
        '
        'SpeedTrackBar
        '
        Me.SpeedTrackBar.Location = New System.Drawing.Point(135, 71)
        Me.SpeedTrackBar.Maximum = 30
        Me.SpeedTrackBar.Minimum = 1
        Me.SpeedTrackBar.Name = "MouseMoveYBar"
        Me.SpeedTrackBar.Size = New System.Drawing.Size(223, 45)
        Me.SpeedTrackBar.TabIndex = 0
        Me.SpeedTrackBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.SpeedTrackBar.Value = 10
        '
        'DepthTrackBar
        '
        Me.DepthTrackBar.Location = New System.Drawing.Point(135, 25)
        Me.DepthTrackBar.Maximum = 30
        Me.DepthTrackBar.Minimum = 1
        Me.DepthTrackBar.Name = "MouseMoveXBar"
        Me.DepthTrackBar.Size = New System.Drawing.Size(223, 45)
        Me.DepthTrackBar.TabIndex = 0
        Me.DepthTrackBar.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.DepthTrackBar.Value = 10
        '
        'CaptionLabel52
        '
        Me.CaptionLabel52.AutoSize = True
        Me.CaptionLabel52.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel52.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel52.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel52.Location = New System.Drawing.Point(355, 85)
        Me.CaptionLabel52.Name = "Label43"
        Me.CaptionLabel52.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel52.TabIndex = 5
        Me.CaptionLabel52.Text = "速"
        '
        'CaptionLabel53
        '
        Me.CaptionLabel53.AutoSize = True
        Me.CaptionLabel53.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel53.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel53.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel53.Location = New System.Drawing.Point(118, 85)
        Me.CaptionLabel53.Name = "Label41"
        Me.CaptionLabel53.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel53.TabIndex = 5
        Me.CaptionLabel53.Text = "遅"
        '
        'CaptionLabel38
        '
        Me.CaptionLabel38.AutoSize = True
        Me.CaptionLabel38.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel38.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel38.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel38.Location = New System.Drawing.Point(355, 39)
        Me.CaptionLabel38.Name = "Label38"
        Me.CaptionLabel38.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel38.TabIndex = 5
        Me.CaptionLabel38.Text = "速"
        '
        'CaptionLabel39
        '
        Me.CaptionLabel39.AutoSize = True
        Me.CaptionLabel39.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel39.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel39.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel39.Location = New System.Drawing.Point(118, 39)
        Me.CaptionLabel39.Name = "Label35"
        Me.CaptionLabel39.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel39.TabIndex = 5
        Me.CaptionLabel39.Text = "遅"
        '
        'FilePicker
        '
        Me.FilePicker.FileName = "OpenFileDialog1"
        '
        'ActionButton7
        '
        Me.ActionButton7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ActionButton7.Location = New System.Drawing.Point(308, 648)
        Me.ActionButton7.Name = "CancelCloseButton"
        Me.ActionButton7.Size = New System.Drawing.Size(88, 33)
        Me.ActionButton7.TabIndex = 1
        Me.ActionButton7.Text = "ｷｬﾝｾﾙ"
        Me.ActionButton7.UseVisualStyleBackColor = True
        '
        'ActionButton8
        '
        Me.ActionButton8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ActionButton8.Location = New System.Drawing.Point(214, 648)
        Me.ActionButton8.Name = "OKButton"
        Me.ActionButton8.Size = New System.Drawing.Size(88, 33)
        Me.ActionButton8.TabIndex = 1
        Me.ActionButton8.Text = "OK"
        Me.ActionButton8.UseVisualStyleBackColor = True
        '
        'ActionButton9
        '
        Me.ActionButton9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ActionButton9.Location = New System.Drawing.Point(5, 648)
        Me.ActionButton9.Name = "RestoreDefaultButton"
        Me.ActionButton9.Size = New System.Drawing.Size(88, 33)
        Me.ActionButton9.TabIndex = 1
        Me.ActionButton9.Text = "既定値に戻す"
        Me.ActionButton9.UseVisualStyleBackColor = True
        '
        'CaptionLabel64
        '
        Me.CaptionLabel64.AutoSize = True
        Me.CaptionLabel64.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel64.Location = New System.Drawing.Point(84, 124)
        Me.CaptionLabel64.Name = "MouseWheelZoomLabel"
        Me.CaptionLabel64.Size = New System.Drawing.Size(34, 15)
        Me.CaptionLabel64.TabIndex = 8
        Me.CaptionLabel64.Text = "1.00"
        '
        'CaptionLabel65
        '
        Me.CaptionLabel65.AutoSize = True
        Me.CaptionLabel65.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionLabel65.Location = New System.Drawing.Point(6, 127)
        Me.CaptionLabel65.Name = "Label77"
        Me.CaptionLabel65.Size = New System.Drawing.Size(75, 12)
        Me.CaptionLabel65.TabIndex = 7
        Me.CaptionLabel65.Text = "ﾎｲｰﾙｽﾞｰﾑ量"
        '
        'ValueSlider2
        '
        Me.ValueSlider2.Location = New System.Drawing.Point(135, 112)
        Me.ValueSlider2.Maximum = 16
        Me.ValueSlider2.Minimum = 1
        Me.ValueSlider2.Name = "MouseWheelZoomBar"
        Me.ValueSlider2.Size = New System.Drawing.Size(223, 45)
        Me.ValueSlider2.TabIndex = 6
        Me.ValueSlider2.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.ValueSlider2.Value = 10
        '
        'CaptionLabel66
        '
        Me.CaptionLabel66.AutoSize = True
        Me.CaptionLabel66.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel66.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel66.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel66.Location = New System.Drawing.Point(355, 126)
        Me.CaptionLabel66.Name = "Label78"
        Me.CaptionLabel66.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel66.TabIndex = 10
        Me.CaptionLabel66.Text = "大"
        '
        'CaptionLabel67
        '
        Me.CaptionLabel67.AutoSize = True
        Me.CaptionLabel67.BackColor = System.Drawing.Color.Transparent
        Me.CaptionLabel67.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionLabel67.ForeColor = System.Drawing.Color.DarkCyan
        Me.CaptionLabel67.Location = New System.Drawing.Point(118, 126)
        Me.CaptionLabel67.Name = "Label79"
        Me.CaptionLabel67.Size = New System.Drawing.Size(20, 13)
        Me.CaptionLabel67.TabIndex = 9
        Me.CaptionLabel67.Text = "小"
        '
        'SettingsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(404, 690)
        Me.Controls.Add(Me.ActionButton9)
        Me.Controls.Add(Me.ActionButton8)
        Me.Controls.Add(Me.ActionButton7)
        Me.Controls.Add(Me.MainPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConfigGeneralParameter"
        Me.ShowInTaskbar = False
        Me.Text = "全体設定"
        Me.MainPanel.ResumeLayout(False)
        Me.SectionGroup2.ResumeLayout(False)
        Me.SectionGroup2.PerformLayout()
        Me.AdvancedGroup.ResumeLayout(False)
        Me.AdvancedGroup.PerformLayout()
        CType(Me.ValueSlider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SectionGroup3.ResumeLayout(False)
        Me.SectionGroup3.PerformLayout()
        Me.SectionGroup1.ResumeLayout(False)
        Me.SectionGroup1.PerformLayout()
        Me.FooterGroup.ResumeLayout(False)
        Me.FooterGroup.PerformLayout()
        CType(Me.NumericSpinner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ActionsGroup.ResumeLayout(False)
        Me.ActionsGroup.PerformLayout()
        Me.MarginGroup.ResumeLayout(False)
        Me.MarginGroup.PerformLayout()
        Me.TimeoutGroup.ResumeLayout(False)
        Me.TimeoutGroup.PerformLayout()
        Me.BorderGroup.ResumeLayout(False)
        Me.BorderGroup.PerformLayout()
        Me.ColorGroup.ResumeLayout(False)
        Me.ColorGroup.PerformLayout()
        CType(Me.PreviewUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.QualityUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CountUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LimitTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScaleTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OffsetTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GainTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TintTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WidthTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DetailsGroup.ResumeLayout(False)
        Me.DetailsGroup.PerformLayout()
        CType(Me.VolumeTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BrightnessTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContrastTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsGroup.ResumeLayout(False)
        Me.OptionsGroup.PerformLayout()
        CType(Me.SpeedTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DepthTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValueSlider2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
