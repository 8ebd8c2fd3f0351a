<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SettingsForm
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are declared WithEvents so methods can attach to their events with Handles
    ''' clauses. Each assignment to one of these fields detaches the handlers from the old control
    ''' and attaches them to the new one. Assigning Nothing therefore silently drops every Handles
    ''' subscription for that control. Friend makes the controls reachable from anywhere in the
    ''' assembly, not only from this form.
    ''' </summary>
    Friend WithEvents _backGroundGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _backGroundPictureFileNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _backGroundPictureFileNameButton As System.Windows.Forms.Button
    Friend WithEvents _backGroundBackColorLabel As System.Windows.Forms.Label
    Friend WithEvents _backGroundPictureFileNameLabel As System.Windows.Forms.Label
    Friend WithEvents _backGroundSizeLabel As System.Windows.Forms.Label
    Friend WithEvents _backGroundUseScreenshotCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _backGroundOpacityCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents _backGroundSizeXCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents _backGroundSizeYCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents _backGroundOpacityBar As System.Windows.Forms.TrackBar
    Friend WithEvents _backGroundSizeYBar As System.Windows.Forms.TrackBar
    Friend WithEvents _backGroundSizeXBar As System.Windows.Forms.TrackBar
    Friend WithEvents _mouseGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _mouseRestoreAxisCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _mouseInvertedWheelCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _mouseInvertedYCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _mouseInvertedXCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _mouseLabel2 As System.Windows.Forms.Label
    Friend WithEvents _mouseLabel1 As System.Windows.Forms.Label
    Friend WithEvents _mouseMoveYBar As System.Windows.Forms.TrackBar
    Friend WithEvents _mouseMoveXBar As System.Windows.Forms.TrackBar
    Friend WithEvents _backGroundBackColorButton As System.Windows.Forms.Button
    Friend WithEvents _renderGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _renderLabel9 As System.Windows.Forms.Label
    Friend WithEvents _tipSpanZBar As System.Windows.Forms.TrackBar
    Friend WithEvents _renderingDepthNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents _renderLabel15 As System.Windows.Forms.Label
    Friend WithEvents _renderLabel14 As System.Windows.Forms.Label
    Friend WithEvents _fogDensityBar As System.Windows.Forms.TrackBar
    Friend WithEvents _renderLabel13 As System.Windows.Forms.Label
    Friend WithEvents _perspectiveYRatioBar As System.Windows.Forms.TrackBar
    Friend WithEvents _renderLabel12 As System.Windows.Forms.Label
    Friend WithEvents _perspectiveXRatioBar As System.Windows.Forms.TrackBar
    Friend WithEvents _renderLabel11 As System.Windows.Forms.Label
    Friend WithEvents _perspectivePowerBar As System.Windows.Forms.TrackBar
    Friend WithEvents _renderLabel10 As System.Windows.Forms.Label
    Friend WithEvents _iconMerginPixelBar As System.Windows.Forms.TrackBar
    Friend WithEvents _selectedRectColor2Button As System.Windows.Forms.Button
    Friend WithEvents _selectedRectColor2Label As System.Windows.Forms.Label
    Friend WithEvents _selectedRectLabel19 As System.Windows.Forms.Label
    Friend WithEvents _selectedRectColor1Button As System.Windows.Forms.Button
    Friend WithEvents _selectedRectColor1Label As System.Windows.Forms.Label
    Friend WithEvents _tipSizePixelNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents _tipLabel16 As System.Windows.Forms.Label
    Friend WithEvents _tipLabel20 As System.Windows.Forms.Label
    Friend WithEvents _bitmapThumbnailMaxSizeNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents _thumbnailLabel21 As System.Windows.Forms.Label
    Friend WithEvents _thumbnailGroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents _gridGroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents _gridColorButton As System.Windows.Forms.Button
    Friend WithEvents _gridColorLabel As System.Windows.Forms.Label
    Friend WithEvents _gridLabel23 As System.Windows.Forms.Label
    Friend WithEvents _gridVisibleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _tenkeyGroupBox7 As System.Windows.Forms.GroupBox

    Friend WithEvents _tenkeyGuideFontButton As System.Windows.Forms.Button
    Friend WithEvents _tenkeyGuideFontLabel As System.Windows.Forms.Label
    Friend WithEvents _tenkeyLabel42 As System.Windows.Forms.Label
    Friend WithEvents _tenkeyGuideTypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _tenkeyLabel40 As System.Windows.Forms.Label
    Friend WithEvents _tenkeyEvenNumberColorButton As System.Windows.Forms.Button
    Friend WithEvents _tenkeyEvenNumberColorLabel As System.Windows.Forms.Label
    Friend WithEvents _tenkeyLabel39 As System.Windows.Forms.Label
    Friend WithEvents _tenkeyOddNumberColorButton As System.Windows.Forms.Button
    Friend WithEvents _tenkeyOddNumberColorLabel As System.Windows.Forms.Label
    Friend WithEvents _tenkeyLabel37 As System.Windows.Forms.Label
    Friend WithEvents _layerTitleGroupBox6 As System.Windows.Forms.GroupBox

    Friend WithEvents _layerTitleDirectionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _layerTitleLabel31 As System.Windows.Forms.Label
    Friend WithEvents _layerTitleForeColorButton As System.Windows.Forms.Button
    Friend WithEvents _layerTitleForeColorLabel As System.Windows.Forms.Label
    Friend WithEvents _layerTitleLabel34 As System.Windows.Forms.Label
    Friend WithEvents _layerTitleFontButton As System.Windows.Forms.Button
    Friend WithEvents _layerTitleFontLabel As System.Windows.Forms.Label
    Friend WithEvents _layerTitleLabel36 As System.Windows.Forms.Label
    Friend WithEvents _layerTitleVisibleCheckBox As System.Windows.Forms.CheckBox

    Friend WithEvents _captionDefaultKindComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _captionForeColorButton As System.Windows.Forms.Button
    Friend WithEvents _captionForeColorLabel As System.Windows.Forms.Label
    Friend WithEvents _captionBackColorButton As System.Windows.Forms.Button
    Friend WithEvents _captionBackColorLabel As System.Windows.Forms.Label
    Friend WithEvents _captionFontButton As System.Windows.Forms.Button
    Friend WithEvents _captionFontLabel As System.Windows.Forms.Label
    Friend WithEvents _captionGroupBox8 As System.Windows.Forms.GroupBox

    Friend WithEvents _centerGuideColorButton As System.Windows.Forms.Button
    Friend WithEvents _centerGuideColorLabel As System.Windows.Forms.Label
    Friend WithEvents _centerGuideLabel44 As System.Windows.Forms.Label
    Friend WithEvents _centerGuideVisibleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _radarGroupBox9 As System.Windows.Forms.GroupBox

    Friend WithEvents _radarWidthPixelNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents _radarPositionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _radarLabel52 As System.Windows.Forms.Label
    Friend WithEvents _radarLabel51 As System.Windows.Forms.Label
    Friend WithEvents _radarVisibleAreaColorButton As System.Windows.Forms.Button
    Friend WithEvents _radarVisibleAreaColorLabel As System.Windows.Forms.Label
    Friend WithEvents _radarBackColorButton As System.Windows.Forms.Button
    Friend WithEvents _radarLabel49 As System.Windows.Forms.Label
    Friend WithEvents _radarBackColorLabel As System.Windows.Forms.Label
    Friend WithEvents _radarLabel48 As System.Windows.Forms.Label
    Friend WithEvents _radarBlipColorButton As System.Windows.Forms.Button
    Friend WithEvents _radarBlipColorLabel As System.Windows.Forms.Label
    Friend WithEvents _radarLabel46 As System.Windows.Forms.Label
    Friend WithEvents _radarVisibleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _guidanceGroupBox10 As System.Windows.Forms.GroupBox

    Friend WithEvents _guidanceDirectionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _guidanceLabel59 As System.Windows.Forms.Label
    Friend WithEvents _guidanceBackColorButton As System.Windows.Forms.Button
    Friend WithEvents _guidanceBackColorLabel As System.Windows.Forms.Label
    Friend WithEvents _guidanceLabel58 As System.Windows.Forms.Label
    Friend WithEvents _guidanceForeColorButton As System.Windows.Forms.Button
    Friend WithEvents _guidanceForeColorLabel As System.Windows.Forms.Label
    Friend WithEvents _guidanceLabel56 As System.Windows.Forms.Label
    Friend WithEvents _guidanceFontButton As System.Windows.Forms.Button
    Friend WithEvents _guidanceFontLabel As System.Windows.Forms.Label
    Friend WithEvents _guidanceLabel54 As System.Windows.Forms.Label
    Friend WithEvents _guidanceVisibleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _colorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents _fontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents _openFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents _toolTip As System.Windows.Forms.ToolTip
    Friend WithEvents _cancelCloseButton As System.Windows.Forms.Button
    Friend WithEvents _okButton As System.Windows.Forms.Button
    Friend WithEvents _restoreDefaultButton As System.Windows.Forms.Button
    Friend WithEvents _triggerGroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents _backwardTriggerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _triggerLabel26 As System.Windows.Forms.Label
    Friend WithEvents _contextMenuTriggerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _triggerLabel24 As System.Windows.Forms.Label
    Friend WithEvents _folderExplorerTriggerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _triggerLabel22 As System.Windows.Forms.Label
    Friend WithEvents _folderExtendTriggerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _triggerLabel18 As System.Windows.Forms.Label
    Friend WithEvents _fileExplorerTriggerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _triggerLabel17 As System.Windows.Forms.Label
    Friend WithEvents _fileExecuteTriggerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _triggerLabel7 As System.Windows.Forms.Label
    Friend WithEvents _extendFolderGroupBox12 As System.Windows.Forms.GroupBox

    Friend WithEvents _extendFolderFileDeployOrderButton As System.Windows.Forms.Button
    Friend WithEvents _extendFolderSymbolColorLabel As System.Windows.Forms.Label
    Friend WithEvents _extendFolderLabel32 As System.Windows.Forms.Label
    Friend WithEvents _extendFolderLayerCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _mouseMoveYLabel As System.Windows.Forms.Label
    Friend WithEvents _mouseMoveXLabel As System.Windows.Forms.Label
    Friend WithEvents _backGroundOpacityLabel As System.Windows.Forms.Label
    Friend WithEvents _backGroundSizeYLabel As System.Windows.Forms.Label
    Friend WithEvents _backGroundSizeXLabel As System.Windows.Forms.Label
    Friend WithEvents _fogDensityLabel As System.Windows.Forms.Label
    Friend WithEvents _perspectiveYRatioLabel As System.Windows.Forms.Label
    Friend WithEvents _perspectiveXRatioLabel As System.Windows.Forms.Label
    Friend WithEvents _perspectivePowerLabel As System.Windows.Forms.Label
    Friend WithEvents _tipSpanZLabel As System.Windows.Forms.Label
    Friend WithEvents _iconMerginPixelLabel As System.Windows.Forms.Label
    Friend WithEvents _animationEffectSpeedRateLabel As System.Windows.Forms.Label
    Friend WithEvents _animationLabel33 As System.Windows.Forms.Label
    Friend WithEvents _animationEffectSpeedRateBar As System.Windows.Forms.TrackBar
    Friend WithEvents _extendFolderFileDeployOrderComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _extendLabel28 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel38 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel35 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel65 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel63 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel61 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel64 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel62 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel60 As System.Windows.Forms.Label

    Friend WithEvents _extendLabel57 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel53 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel47 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel55 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel50 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel45 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel43 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel41 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel69 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel67 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel68 As System.Windows.Forms.Label
    Friend WithEvents _extendLabel66 As System.Windows.Forms.Label
    Friend WithEvents _blankLabel73 As System.Windows.Forms.Label
    Friend WithEvents _blankLabel71 As System.Windows.Forms.Label
    Friend WithEvents _blankLabel72 As System.Windows.Forms.Label
    Friend WithEvents _blankLabel70 As System.Windows.Forms.Label
    Friend WithEvents _blankBackwardTriggerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _blankLabel75 As System.Windows.Forms.Label
    Friend WithEvents _blankVanishTriggerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents _blankLabel74 As System.Windows.Forms.Label
    Friend WithEvents _keepLastLayerCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _mouseWheelZoomLabel As System.Windows.Forms.Label
    Friend WithEvents _mouseWheelLabel77 As System.Windows.Forms.Label
    Friend WithEvents _mouseWheelZoomBar As System.Windows.Forms.TrackBar
    Friend WithEvents _mouseWheelLabel78 As System.Windows.Forms.Label
    Friend WithEvents _mouseWheelLabel79 As System.Windows.Forms.Label

    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents DetailsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents SubtitleLabel As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents EnableCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents ValueLabel As System.Windows.Forms.Label
    Friend WithEvents VolumeTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents BrightnessTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents ContrastTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ShowGridCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SnapCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents WrapCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LoopCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SpeedLabel As System.Windows.Forms.Label
    Friend WithEvents DepthLabel As System.Windows.Forms.Label
    Friend WithEvents SpeedTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents DepthTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents ResetButton As System.Windows.Forms.Button
    Friend WithEvents AdvancedGroup As System.Windows.Forms.GroupBox
    Friend WithEvents WidthLabel As System.Windows.Forms.Label
    Friend WithEvents WidthTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents CountUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents LimitLabel As System.Windows.Forms.Label
    Friend WithEvents LimitTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents ScaleLabel As System.Windows.Forms.Label
    Friend WithEvents ScaleTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents OffsetLabel As System.Windows.Forms.Label
    Friend WithEvents OffsetTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents GainLabel As System.Windows.Forms.Label
    Friend WithEvents GainTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents TintLabel As System.Windows.Forms.Label
    Friend WithEvents TintTrackBar As System.Windows.Forms.TrackBar
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents ModeLabel As System.Windows.Forms.Label
    Friend WithEvents ModeValueLabel As System.Windows.Forms.Label
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents PreviewLabel As System.Windows.Forms.Label
    Friend WithEvents PreviewUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents FormatLabel As System.Windows.Forms.Label
    Friend WithEvents QualityLabel As System.Windows.Forms.Label
    Friend WithEvents QualityUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents BorderLabel As System.Windows.Forms.Label
    Friend WithEvents BorderGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ColorGroup As System.Windows.Forms.GroupBox
    Friend WithEvents BrowseButton As System.Windows.Forms.Button
    Friend WithEvents PathLabel As System.Windows.Forms.Label
    Friend WithEvents SizeLabel As System.Windows.Forms.Label
    Friend WithEvents AutoSizeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MarginGroup As System.Windows.Forms.GroupBox
    Friend WithEvents OpenButton As System.Windows.Forms.Button
    Friend WithEvents LanguageLabel As System.Windows.Forms.Label
    Friend WithEvents ThemeLabel As System.Windows.Forms.Label
    Friend WithEvents ThemeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents FontLabel As System.Windows.Forms.Label
    Friend WithEvents FontButton As System.Windows.Forms.Button
    Friend WithEvents ColorLabel As System.Windows.Forms.Label
    Friend WithEvents ShadowLabel As System.Windows.Forms.Label
    Friend WithEvents UndoButton As System.Windows.Forms.Button
    Friend WithEvents HistoryLabel As System.Windows.Forms.Label
    Friend WithEvents TimeoutLabel As System.Windows.Forms.Label
    Friend WithEvents TimeoutGroup As System.Windows.Forms.GroupBox
    Friend WithEvents LayoutComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents LayoutLabel As System.Windows.Forms.Label
    Friend WithEvents RefreshButton As System.Windows.Forms.Button
    Friend WithEvents RateLabel As System.Windows.Forms.Label
    Friend WithEvents UnitLabel As System.Windows.Forms.Label
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents ExportLabel As System.Windows.Forms.Label
    Friend WithEvents ExportPathLabel As System.Windows.Forms.Label
    Friend WithEvents ConfirmCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents EncodingComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents EncodingLabel As System.Windows.Forms.Label
    Friend Shadows WithEvents HelpButton As System.Windows.Forms.Button
    Friend WithEvents VersionLabel As System.Windows.Forms.Label
    Friend WithEvents BuildLabel As System.Windows.Forms.Label
    Friend WithEvents CloseButton As System.Windows.Forms.Button
    Friend WithEvents CopyrightLabel As System.Windows.Forms.Label
    Friend WithEvents AuthorLabel As System.Windows.Forms.Label
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents PrintLabel As System.Windows.Forms.Label
    Friend WithEvents PrintStatusLabel As System.Windows.Forms.Label
    Friend WithEvents ActionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ImportButton As System.Windows.Forms.Button
    Friend WithEvents ImportLabel As System.Windows.Forms.Label
    Friend WithEvents ImportStatusLabel As System.Windows.Forms.Label
    Friend WithEvents PreserveCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FooterGroup As System.Windows.Forms.GroupBox

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields, and assigning a different control to a
    ''' field moves those handlers onto it. NumericUpDown.Value is a Decimal and throws
    ''' ArgumentOutOfRangeException if set outside Minimum to Maximum.
    ''' </summary>
    Friend WithEvents NumericSpinner As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' SelectedIndex is -1 while no item is chosen, so an index read from these combos can fall
    ''' outside the item list.
    ''' </summary>
    Friend WithEvents ChoiceCombo1 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel1 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel2 As System.Windows.Forms.Label
    Friend WithEvents ActionButton1 As System.Windows.Forms.Button
    Friend WithEvents CaptionLabel3 As System.Windows.Forms.Label
    Friend WithEvents ActionButton2 As System.Windows.Forms.Button
    Friend WithEvents CaptionLabel4 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel5 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel6 As System.Windows.Forms.Label
    Friend WithEvents ActionButton3 As System.Windows.Forms.Button
    Friend WithEvents CaptionLabel7 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel8 As System.Windows.Forms.Label
    Friend WithEvents OptionCheck1 As System.Windows.Forms.CheckBox
    Friend WithEvents SectionGroup1 As System.Windows.Forms.GroupBox
    Friend WithEvents ChoiceCombo2 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel9 As System.Windows.Forms.Label
    Friend WithEvents ActionButton4 As System.Windows.Forms.Button
    Friend WithEvents CaptionLabel10 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel11 As System.Windows.Forms.Label
    Friend WithEvents ActionButton5 As System.Windows.Forms.Button
    Friend WithEvents CaptionLabel12 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel13 As System.Windows.Forms.Label
    Friend WithEvents ActionButton6 As System.Windows.Forms.Button
    Friend WithEvents CaptionLabel14 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel15 As System.Windows.Forms.Label
    Friend WithEvents OptionCheck2 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The colour, font and file dialogs are components, not child controls, so they never appear
    ''' in the layout. Each is one shared instance, so its Color, Font or FileName carries over from
    ''' the previous ShowDialog unless it is set before the next one.
    ''' </summary>
    Friend WithEvents ColorPicker As System.Windows.Forms.ColorDialog
    Friend WithEvents FontPicker As System.Windows.Forms.FontDialog
    Friend WithEvents FilePicker As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' One ToolTip component serves every control. Each control's text is set through SetToolTip
    ''' rather than through a property on the control.
    ''' </summary>
    Friend WithEvents HintTooltip As System.Windows.Forms.ToolTip
    Friend WithEvents ActionButton7 As System.Windows.Forms.Button
    Friend WithEvents ActionButton8 As System.Windows.Forms.Button
    Friend WithEvents ActionButton9 As System.Windows.Forms.Button
    Friend WithEvents SectionGroup2 As System.Windows.Forms.GroupBox
    Friend WithEvents ChoiceCombo3 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel16 As System.Windows.Forms.Label
    Friend WithEvents ChoiceCombo4 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel17 As System.Windows.Forms.Label
    Friend WithEvents ChoiceCombo5 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel18 As System.Windows.Forms.Label
    Friend WithEvents ChoiceCombo6 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel19 As System.Windows.Forms.Label
    Friend WithEvents ChoiceCombo7 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel20 As System.Windows.Forms.Label
    Friend WithEvents ChoiceCombo8 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel21 As System.Windows.Forms.Label
    Friend WithEvents SectionGroup3 As System.Windows.Forms.GroupBox
    Friend WithEvents ActionButton10 As System.Windows.Forms.Button
    Friend WithEvents CaptionLabel22 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel23 As System.Windows.Forms.Label
    Friend WithEvents OptionCheck3 As System.Windows.Forms.CheckBox
    Friend WithEvents CaptionLabel24 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel25 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel26 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel27 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel28 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel29 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel30 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel31 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel32 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel33 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel34 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel35 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel36 As System.Windows.Forms.Label
    ''' <summary>
    ''' TrackBar.Value is an Integer and throws ArgumentOutOfRangeException when set outside Minimum
    ''' to Maximum, so a stored setting must be clamped before it is loaded here.
    ''' </summary>
    Friend WithEvents ValueSlider1 As System.Windows.Forms.TrackBar
    Friend WithEvents ChoiceCombo9 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel37 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel38 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel39 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel40 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel41 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel42 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel43 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel44 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel45 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel46 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel47 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel48 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel49 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel50 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel51 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel52 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel53 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel54 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel55 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel56 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel57 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel58 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel59 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel60 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel61 As System.Windows.Forms.Label
    Friend WithEvents ChoiceCombo10 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel62 As System.Windows.Forms.Label
    Friend WithEvents ChoiceCombo11 As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel63 As System.Windows.Forms.Label
    Friend WithEvents OptionCheck4 As System.Windows.Forms.CheckBox
    Friend WithEvents CaptionLabel64 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel65 As System.Windows.Forms.Label
    Friend WithEvents ValueSlider2 As System.Windows.Forms.TrackBar
    Friend WithEvents CaptionLabel66 As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel67 As System.Windows.Forms.Label

#End Region

    ''' <summary>
    ''' Get and Set pass _savedSettings through with no check, so whatever the caller assigns is
    ''' exactly what the next read returns. Nothing here fills the controls from it or writes the
    ''' controls back into it.
    ''' </summary>
    Public Property ExtraSettings As AppSettings
        Get
            Return _savedSettings
        End Get
        Set(value As AppSettings)
            ' Only the field changes here. No control on the form is refreshed by this assignment.
            _savedSettings = value
        End Set
    End Property

#Region "メンバー"
    ''' <summary>
    ''' These fields are not WithEvents, so no Handles clause can refer to them. Any event
    ''' subscription on these objects has to go through AddHandler and RemoveHandler.
    ''' </summary>
    Private _loading As Boolean = False
    Private _closeMode As CloseMode
    Private _displaySettings As AppSettings
    Private _hasPendingChanges As Boolean
    Private _savedSettings As AppSettings
    Private _guidanceState As GuidanceState
    Private _immediateChangeHandler As ImmediateChangeHandler
    Private _closeRequestHandler As CloseRequestHandler
#End Region

#Region "コンストラクタ"
    ''' <summary>
    ''' Visual Basic requires the MyBase.New call to be the first statement of the constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component container
        ' throws. Without it, the form's own window and child controls would be left undisposed on
        ' that path.
        Try
            ' The flag is True when called through Dispose() and False when called from the
            ' finalizer. Other managed objects are touched only in the True case, because during
            ' finalization they may already have been finalized. The Nothing check covers a form
            ' whose component container was never assigned, so disposing such a form does not
            ' raise NullReferenceException.
            If e AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' The same flag is passed on so the base class makes the matching disposing or
            ' finalizing choice for its own handle and controls.
            MyBase.Dispose(e)
        End Try
    End Sub

End Class
