' Edits an AppSettings object in place through a modal WinForms dialog and reports each edit to
' the host through events. LoadSettingsIntoControls copies every setting into its control, scaling
' fractional values onto integer TrackBar positions, while _loading mutes notifications. Each
' control handler writes its value straight back into ExtraSettings and calls RaiseChanged, which
' marks _hasPendingChanges and raises ValueChanged or ImmediateChange. ShowModal first snapshots
' the settings with Clone. A close through OKButton keeps the edits, while other closes go through
' HandleFormClosing, which can ask for confirmation and then restores the snapshot with CopyFrom.
' ExtraSettings must be assigned before LoadSettingsIntoControls or ShowModal runs.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SettingsForm
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents BackGroundGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents BackGroundPictureFileNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents BackGroundPictureFileNameButton As System.Windows.Forms.Button
    Friend WithEvents BackGroundBackColorLabel As System.Windows.Forms.Label
    Friend WithEvents BackGroundPictureFileNameLabel As System.Windows.Forms.Label
    Friend WithEvents BackGroundSizeLabel As System.Windows.Forms.Label
    Friend WithEvents BackGroundUseScreenshotCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents BackGroundOpacityCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents BackGroundSizeXCaptionLabel As System.Windows.Forms.Label
    Friend WithEvents BackGroundSizeYCaptionLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds BackgroundOpacity times 50, so an opacity of 0.5 sits at position 25 and 0.02 is the
    ''' smallest step; LoadSettingsIntoControls and OnBackgroundOpacityChanged both depend on this
    ''' factor.
    ''' </summary>
    Friend WithEvents BackGroundOpacityBar As System.Windows.Forms.TrackBar
    ''' <summary>
    ''' Holds BackgroundSizeHeight times 10, so a height factor of 1.5 sits at position 15.
    ''' </summary>
    Friend WithEvents BackGroundSizeYBar As System.Windows.Forms.TrackBar
    ''' <summary>
    ''' Holds BackgroundSizeWidth times 10, matching the factor used in OnBackgroundWidthChanged.
    ''' </summary>
    Friend WithEvents BackGroundSizeXBar As System.Windows.Forms.TrackBar
    Friend WithEvents MouseGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents MouseRestoreAxisCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MouseInvertedWheelCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MouseInvertedYCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MouseInvertedXCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MouseLabel2 As System.Windows.Forms.Label
    Friend WithEvents MouseLabel1 As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds MouseMoveRateY times 10; OnMouseMoveRateYChanged divides by 10.0 to recover the rate.
    ''' </summary>
    Friend WithEvents MouseMoveYBar As System.Windows.Forms.TrackBar
    ''' <summary>
    ''' Holds MouseMoveRateX times 10, so a rate of 1.5 is position 15 and each tick changes the
    ''' rate by 0.1.
    ''' </summary>
    Friend WithEvents MouseMoveXBar As System.Windows.Forms.TrackBar
    Friend WithEvents BackGroundBackColorButton As System.Windows.Forms.Button
    Friend WithEvents RenderGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RenderLabel9 As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds LayerSpanZ times 10, so a span of 2.5 sits at position 25.
    ''' </summary>
    Friend WithEvents TipSpanZBar As System.Windows.Forms.TrackBar
    Friend WithEvents RenderingDepthNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents RenderLabel15 As System.Windows.Forms.Label
    Friend WithEvents RenderLabel14 As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds FogDensity divided by 4, so the user moves density in steps of 4: position 25 means a
    ''' density of 100.
    ''' </summary>
    Friend WithEvents FogDensityBar As System.Windows.Forms.TrackBar
    Friend WithEvents RenderLabel13 As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds PerspectiveYRatio times 20, so 0.75 sits at position 15 and each tick is 0.05.
    ''' </summary>
    Friend WithEvents PerspectiveYRatioBar As System.Windows.Forms.TrackBar
    Friend WithEvents RenderLabel12 As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds PerspectiveXRatio times 20, with the same 0.05 step as the Y bar.
    ''' </summary>
    Friend WithEvents PerspectiveXRatioBar As System.Windows.Forms.TrackBar
    Friend WithEvents RenderLabel11 As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds PerspectivePower times 20; a power of 1.25 sits at position 25.
    ''' </summary>
    Friend WithEvents PerspectivePowerBar As System.Windows.Forms.TrackBar
    Friend WithEvents RenderLabel10 As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds IconMargin in pixels without any scaling, unlike the other TrackBars.
    ''' </summary>
    Friend WithEvents IconMerginPixelBar As System.Windows.Forms.TrackBar
    Friend WithEvents SelectedRectColor2Button As System.Windows.Forms.Button
    Friend WithEvents SelectedRectColor2Label As System.Windows.Forms.Label
    Friend WithEvents SelectedRectLabel19 As System.Windows.Forms.Label
    Friend WithEvents SelectedRectColor1Button As System.Windows.Forms.Button
    Friend WithEvents SelectedRectColor1Label As System.Windows.Forms.Label
    Friend WithEvents TipSizePixelNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents TipLabel16 As System.Windows.Forms.Label
    Friend WithEvents TipLabel20 As System.Windows.Forms.Label
    Friend WithEvents BitmapThumbnailMaxSizeNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents ThumbnailLabel21 As System.Windows.Forms.Label
    Friend WithEvents ThumbnailGroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GridGroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GridColorButton As System.Windows.Forms.Button
    Friend WithEvents GridColorLabel As System.Windows.Forms.Label
    Friend WithEvents GridLabel23 As System.Windows.Forms.Label
    Friend WithEvents GridVisibleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents TenkeyGroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents TenkeyGuideFontButton As System.Windows.Forms.Button
    Friend WithEvents TenkeyGuideFontLabel As System.Windows.Forms.Label
    Friend WithEvents TenkeyLabel42 As System.Windows.Forms.Label
    Friend WithEvents TenkeyGuideTypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TenkeyLabel40 As System.Windows.Forms.Label
    Friend WithEvents TenkeyEvenNumberColorButton As System.Windows.Forms.Button
    Friend WithEvents TenkeyEvenNumberColorLabel As System.Windows.Forms.Label
    Friend WithEvents TenkeyLabel39 As System.Windows.Forms.Label
    Friend WithEvents TenkeyOddNumberColorButton As System.Windows.Forms.Button
    Friend WithEvents TenkeyOddNumberColorLabel As System.Windows.Forms.Label
    Friend WithEvents TenkeyLabel37 As System.Windows.Forms.Label
    Friend WithEvents LayerTitleGroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents LayerTitleDirectionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents LayerTitleLabel31 As System.Windows.Forms.Label
    Friend WithEvents LayerTitleForeColorButton As System.Windows.Forms.Button
    Friend WithEvents LayerTitleForeColorLabel As System.Windows.Forms.Label
    Friend WithEvents LayerTitleLabel34 As System.Windows.Forms.Label
    Friend WithEvents LayerTitleFontButton As System.Windows.Forms.Button
    Friend WithEvents LayerTitleFontLabel As System.Windows.Forms.Label
    Friend WithEvents LayerTitleLabel36 As System.Windows.Forms.Label
    Friend WithEvents LayerTitleVisibleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CaptionDefaultKindComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents CaptionLabel30 As System.Windows.Forms.Label
    Friend WithEvents CaptionForeColorButton As System.Windows.Forms.Button
    Friend WithEvents CaptionForeColorLabel As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel29 As System.Windows.Forms.Label
    Friend WithEvents CaptionBackColorButton As System.Windows.Forms.Button
    Friend WithEvents CaptionBackColorLabel As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel27 As System.Windows.Forms.Label
    Friend WithEvents CaptionFontButton As System.Windows.Forms.Button
    Friend WithEvents CaptionFontLabel As System.Windows.Forms.Label
    Friend WithEvents CaptionLabel25 As System.Windows.Forms.Label
    Friend WithEvents CaptionGroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents CenterGuideColorButton As System.Windows.Forms.Button
    Friend WithEvents CenterGuideColorLabel As System.Windows.Forms.Label
    Friend WithEvents CenterGuideLabel44 As System.Windows.Forms.Label
    Friend WithEvents CenterGuideVisibleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents RadarGroupBox9 As System.Windows.Forms.GroupBox

#Region " Windows Form Designer generated code "

    Friend WithEvents RadarWidthPixelNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents RadarPositionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents RadarLabel52 As System.Windows.Forms.Label
    Friend WithEvents RadarLabel51 As System.Windows.Forms.Label
    Friend WithEvents RadarVisibleAreaColorButton As System.Windows.Forms.Button
    Friend WithEvents RadarVisibleAreaColorLabel As System.Windows.Forms.Label
    Friend WithEvents RadarBackColorButton As System.Windows.Forms.Button
    Friend WithEvents RadarLabel49 As System.Windows.Forms.Label
    Friend WithEvents RadarBackColorLabel As System.Windows.Forms.Label
    Friend WithEvents RadarLabel48 As System.Windows.Forms.Label
    Friend WithEvents RadarBlipColorButton As System.Windows.Forms.Button
    Friend WithEvents RadarBlipColorLabel As System.Windows.Forms.Label
    Friend WithEvents RadarLabel46 As System.Windows.Forms.Label
    Friend WithEvents RadarVisibleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GuidanceGroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents GuidanceDirectionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents GuidanceLabel59 As System.Windows.Forms.Label
    Friend WithEvents GuidanceBackColorButton As System.Windows.Forms.Button
    Friend WithEvents GuidanceBackColorLabel As System.Windows.Forms.Label
    Friend WithEvents GuidanceLabel58 As System.Windows.Forms.Label
    Friend WithEvents GuidanceForeColorButton As System.Windows.Forms.Button
    Friend WithEvents GuidanceForeColorLabel As System.Windows.Forms.Label
    Friend WithEvents GuidanceLabel56 As System.Windows.Forms.Label
    Friend WithEvents GuidanceFontButton As System.Windows.Forms.Button
    Friend WithEvents GuidanceFontLabel As System.Windows.Forms.Label
    Friend WithEvents GuidanceLabel54 As System.Windows.Forms.Label
    Friend WithEvents GuidanceVisibleCheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Shared by every color button through ChooseColor, so each use starts from the color passed
    ''' in rather than from the last pick.
    ''' </summary>
    Friend WithEvents ColorPicker As System.Windows.Forms.ColorDialog
    ''' <summary>
    ''' Shared by the four font buttons; ChooseFont leaves the chosen font in this dialog's Font
    ''' property, and callers read it from there.
    ''' </summary>
    Friend WithEvents FontPicker As System.Windows.Forms.FontDialog
    ''' <summary>
    ''' Used only by PickWallpaperFile; its FileName is reset from ExtraSettings before each use.
    ''' </summary>
    Friend WithEvents FilePicker As System.Windows.Forms.OpenFileDialog
    Friend WithEvents HintTooltip As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Click runs CancelAndClose, which restores the snapshot before closing.
    ''' </summary>
    Friend WithEvents CancelCloseButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Click runs ConfirmAndClose, the only path that sets CloseMode.Confirm and so keeps the
    ''' edits.
    ''' </summary>
    Friend WithEvents OKButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Click runs ResetToDefaults; the snapshot from ShowModal survives, so Cancel can still undo a
    ''' reset.
    ''' </summary>
    Friend WithEvents RestoreDefaultButton As System.Windows.Forms.Button
    Friend WithEvents TriggerGroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents BackwardTriggerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TriggerLabel26 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuTriggerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TriggerLabel24 As System.Windows.Forms.Label
    Friend WithEvents FolderExplorerTriggerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TriggerLabel22 As System.Windows.Forms.Label
    Friend WithEvents FolderExtendTriggerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TriggerLabel18 As System.Windows.Forms.Label
    Friend WithEvents FileExplorerTriggerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TriggerLabel17 As System.Windows.Forms.Label
    Friend WithEvents FileExecuteTriggerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TriggerLabel7 As System.Windows.Forms.Label
    Friend WithEvents ExtendFolderGroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents ExtendFolderFileDeployOrderButton As System.Windows.Forms.Button
    Friend WithEvents ExtendFolderSymbolColorLabel As System.Windows.Forms.Label
    Friend WithEvents ExtendFolderLabel32 As System.Windows.Forms.Label
    Friend WithEvents ExtendFolderLayerCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MouseMoveYLabel As System.Windows.Forms.Label
    Friend WithEvents MouseMoveXLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Shows BackgroundOpacity with two decimals, mirroring BackGroundOpacityBar.
    ''' </summary>
    Friend WithEvents BackGroundOpacityLabel As System.Windows.Forms.Label
    Friend WithEvents BackGroundSizeYLabel As System.Windows.Forms.Label
    Friend WithEvents BackGroundSizeXLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Shows the unscaled FogDensity, i.e. four times the bar position.
    ''' </summary>
    Friend WithEvents FogDensityLabel As System.Windows.Forms.Label
    Friend WithEvents PerspectiveYRatioLabel As System.Windows.Forms.Label
    Friend WithEvents PerspectiveXRatioLabel As System.Windows.Forms.Label
    Friend WithEvents PerspectivePowerLabel As System.Windows.Forms.Label
    Friend WithEvents TipSpanZLabel As System.Windows.Forms.Label
    Friend WithEvents IconMerginPixelLabel As System.Windows.Forms.Label
    Friend WithEvents AnimationEffectSpeedRateLabel As System.Windows.Forms.Label
    Friend WithEvents AnimationLabel33 As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds AnimationEffectSpeedRate times 10; a rate of 1.5 sits at position 15.
    ''' </summary>
    Friend WithEvents AnimationEffectSpeedRateBar As System.Windows.Forms.TrackBar
    Friend WithEvents ExtendFolderFileDeployOrderComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ExtendLabel28 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel38 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel35 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel65 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel63 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel61 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel64 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel62 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel60 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel57 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel53 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel47 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel55 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel50 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel45 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel43 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel41 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel69 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel67 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel68 As System.Windows.Forms.Label
    Friend WithEvents ExtendLabel66 As System.Windows.Forms.Label
    Friend WithEvents BlankLabel73 As System.Windows.Forms.Label
    Friend WithEvents BlankLabel71 As System.Windows.Forms.Label
    Friend WithEvents BlankLabel72 As System.Windows.Forms.Label
    Friend WithEvents BlankLabel70 As System.Windows.Forms.Label
    Friend WithEvents BlankBackwardTriggerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents BlankLabel75 As System.Windows.Forms.Label
    Friend WithEvents BlankVanishTriggerComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents BlankLabel74 As System.Windows.Forms.Label
    Friend WithEvents KeepLastLayerCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MouseWheelZoomLabel As System.Windows.Forms.Label
    Friend WithEvents MouseWheelLabel77 As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds MouseWheelZoomRate times 20, so a zoom rate of 0.25 sits at position 5.
    ''' </summary>
    Friend WithEvents MouseWheelZoomBar As System.Windows.Forms.TrackBar
    Friend WithEvents MouseWheelLabel78 As System.Windows.Forms.Label
    Friend WithEvents MouseWheelLabel79 As System.Windows.Forms.Label

#End Region

    ''' <summary>
    ''' Every handler reads and writes through this property, so edits go into the caller's
    ''' AppSettings object itself and not into a copy; it must not be Nothing when the handlers run,
    ''' except in the NumericUpDown handlers, which check for it.
    ''' </summary>
    Public Property ExtraSettings As AppSettings
        Get
            Return _savedSettings
        End Get
        Set(value As AppSettings)
            _savedSettings = value
        End Set
    End Property

#Region "メンバー"
    ''' <summary>
    ''' True while LoadSettingsIntoControls pushes values into controls; RaiseChanged checks it so
    ''' that programmatic CheckedChanged, SelectedIndexChanged and ValueChanged events do not count
    ''' as user edits.
    ''' </summary>
    Private _loading As Boolean = False
    ''' <summary>
    ''' Chooses what HandleFormClosing does: Discard restores the snapshot, Confirm leaves
    ''' ExtraSettings as edited.
    ''' </summary>
    Private _closeMode As CloseMode
    ''' <summary>
    ''' The Clone taken in TakeSnapshot; CancelAndClose and HandleFormClosing copy it back into
    ''' ExtraSettings to undo the session.
    ''' </summary>
    Private _displaySettings As AppSettings
    ''' <summary>
    ''' Set by RaiseChanged and the wallpaper handlers and cleared by ShowModal; decides whether
    ''' closing asks for confirmation and whether Cancel raises ValueChanged.
    ''' </summary>
    Private _hasPendingChanges As Boolean
    ''' <summary>
    ''' Backing field of ExtraSettings; holds the object that the host passes in and keeps using.
    ''' </summary>
    Private _savedSettings As AppSettings
    Private _valueChangedHandler As ValueChangedHandler
    Private _immediateChangeHandler As ImmediateChangeHandler
    Private _closeRequestHandler As CloseRequestHandler
#End Region

#Region "コンストラクタ"
    ''' <summary>
    ''' Any ValueChanged that InitializeComponent raises while setting initial control values
    ''' reaches the Handles-wired handlers before ExtraSettings is assigned, which is what the Is
    ''' Nothing checks in the NumericUpDown handlers guard against.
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
        ' The Finally makes sure the base Form is disposed even if disposing the component
        ' container throws; components are only disposed on an explicit Dispose call, where e is
        ' True.
        Try
            If e AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            MyBase.Dispose(e)
        End Try
    End Sub

    ''' <summary>
    ''' Set by ShowModal to Discard and by ConfirmAndClose to Confirm; the numeric values are not
    ''' used anywhere in this class.
    ''' </summary>
    Private Enum CloseMode As Integer
        Discard = 0
        Confirm = 1
    End Enum

    ''' <summary>
    ''' Parameterless delegate types, so the host learns only that something changed and reads the
    ''' new values from ExtraSettings itself.
    ''' </summary>
    Public Delegate Sub ValueChangedHandler()
    Public Delegate Sub ImmediateChangeHandler()
    Public Delegate Sub CloseRequestHandler()

    ''' <summary>
    ''' Raised by RaiseChanged(False), which almost every control handler uses, and by
    ''' CancelAndClose when it rolls back pending edits.
    ''' </summary>
    Public Event ValueChanged As ValueChangedHandler
    ''' <summary>
    ''' Raised by RaiseChanged(True), which only the two perspective ratio handlers pass.
    ''' </summary>
    Public Event ImmediateChange As ImmediateChangeHandler
    ''' <summary>
    ''' Raised when HandleFormClosing restores the snapshot, and by the wallpaper handlers after a
    ''' new picture path is stored or the path is cleared.
    ''' </summary>
    Public Event CloseRequested As CloseRequestHandler

    ''' <summary>
    ''' Must run after ExtraSettings is set; ResetToDefaults calls it again to show the restored
    ''' defaults.
    ''' </summary>
    Public Sub LoadSettingsIntoControls()
        ' Setting Checked, SelectedIndex and NumericUpDown values below fires the matching
        ' handlers, which write the same value back into ExtraSettings; the flag keeps those calls
        ' from reaching the events or marking pending changes. TrackBar Value assignments raise no
        ' Scroll event, so the bar handlers do not run here at all.
        Me._loading = True
        ' Item lists are filled before any SelectedIndex is assigned, because setting
        ' SelectedIndex beyond the item count throws ArgumentOutOfRangeException.
        Me.FillFileNameFormatItems(Me.CaptionDefaultKindComboBox)
        Me.FillCornerItems(Me.LayerTitleDirectionComboBox)
        Me.FillKeyPatternItems(Me.TenkeyGuideTypeComboBox)
        Me.FillEightPositionItems(Me.RadarPositionComboBox)
        Me.FillSixPositionItems(Me.GuidanceDirectionComboBox)
        Me.FillMouseButtonItems(Me.FileExecuteTriggerComboBox)
        Me.FillMouseButtonItems(Me.FileExplorerTriggerComboBox)
        Me.FillMouseButtonItems(Me.FolderExtendTriggerComboBox)
        Me.FillMouseButtonItems(Me.FolderExplorerTriggerComboBox)
        Me.FillMouseButtonItems(Me.ContextMenuTriggerComboBox)
        Me.FillMouseButtonItems(Me.BackwardTriggerComboBox)
        Me.FillMouseButtonItems(Me.BlankVanishTriggerComboBox)
        Me.FillMouseButtonItems(Me.BlankBackwardTriggerComboBox)

        ' Scaled by 10 to fit the integer bar: a rate of 1.5 becomes position 15. A value outside
        ' the bar's Minimum and Maximum makes TrackBar.Value throw, so stored rates must stay in
        ' the bar's range.
        Me.MouseMoveXBar.Value = ExtraSettings.MouseMoveRateX * 10
        Me.MouseMoveXLabel.Text = ExtraSettings.MouseMoveRateX.ToString("F1")
        Me.MouseMoveYBar.Value = ExtraSettings.MouseMoveRateY * 10
        Me.MouseMoveYLabel.Text = ExtraSettings.MouseMoveRateY.ToString("F1")
        ' Zoom rate scaled by 20: 0.25 becomes position 5, and the label shows "0.25".
        Me.MouseWheelZoomBar.Value = ExtraSettings.MouseWheelZoomRate * 20
        Me.MouseWheelZoomLabel.Text = ExtraSettings.MouseWheelZoomRate.ToString("F2")
        ' The checkbox is ticked only for InvertMode.Inverted; any other mode shows unchecked.
        Me.MouseInvertedXCheckBox.Checked = (ExtraSettings.MouseInvertX = AppSettings.InvertMode.Inverted)
        Me.MouseInvertedYCheckBox.Checked = (ExtraSettings.MouseInvertY = AppSettings.InvertMode.Inverted)
        Me.MouseInvertedWheelCheckBox.Checked = (ExtraSettings.MouseInvertWheel = AppSettings.InvertMode.Inverted)
        Me.MouseRestoreAxisCheckBox.Checked = ExtraSettings.MouseRestore
        Me.KeepLastLayerCheckBox.Checked = ExtraSettings.KeepLastLayer
        ' Width and height factors use the same times-10 scale as the mouse rates.
        Me.BackGroundSizeXBar.Value = ExtraSettings.BackgroundSizeWidth * 10
        Me.BackGroundSizeXLabel.Text = ExtraSettings.BackgroundSizeWidth.ToString("F1")
        Me.BackGroundSizeYBar.Value = ExtraSettings.BackgroundSizeHeight * 10
        Me.BackGroundSizeYLabel.Text = ExtraSettings.BackgroundSizeHeight.ToString("F1")
        ' Opacity scaled by 50: 0.5 becomes position 25.
        Me.BackGroundOpacityBar.Value = ExtraSettings.BackgroundOpacity * 50
        Me.BackGroundOpacityLabel.Text = ExtraSettings.BackgroundOpacity.ToString("F2")
        ' Color settings appear through a styled label and not as text; each Pick handler calls
        ' StyleLabel again after a new pick.
        GraphicsUtil.StyleLabel(Me.BackGroundBackColorLabel, ExtraSettings.BackgroundColor)
        Me.BackGroundUseScreenshotCheckBox.Checked = ExtraSettings.UseScreenshot
        Me.BackGroundPictureFileNameTextBox.Text = ExtraSettings.PictureFileName
        ' Each trigger maps through MouseButtonsToIndex, so a value other than a single listed
        ' button selects index 0.
        Me.FileExecuteTriggerComboBox.SelectedIndex = Me.MouseButtonsToIndex(ExtraSettings.LauncherTriggerFileExecute)
        Me.FileExplorerTriggerComboBox.SelectedIndex = Me.MouseButtonsToIndex(ExtraSettings.LauncherTriggerFileExplorer)
        Me.FolderExtendTriggerComboBox.SelectedIndex = Me.MouseButtonsToIndex(ExtraSettings.LauncherTriggerFolderExtend)
        Me.FolderExplorerTriggerComboBox.SelectedIndex = Me.MouseButtonsToIndex(ExtraSettings.LauncherTriggerFolderExplorer)
        Me.ContextMenuTriggerComboBox.SelectedIndex = Me.MouseButtonsToIndex(ExtraSettings.LauncherTriggerContextMenu)
        Me.BackwardTriggerComboBox.SelectedIndex = Me.MouseButtonsToIndex(ExtraSettings.LauncherTriggerBackward)
        Me.BlankVanishTriggerComboBox.SelectedIndex = Me.MouseButtonsToIndex(ExtraSettings.LauncherTriggerBlankVanish)
        Me.BlankBackwardTriggerComboBox.SelectedIndex = Me.MouseButtonsToIndex(ExtraSettings.LauncherTriggerBlankBackward)
        ' NumericUpDown.Value throws ArgumentOutOfRangeException when the value lies outside
        ' Minimum and Maximum, so IconSize must fit the control's range.
        Me.TipSizePixelNumericUpDown.Value = ExtraSettings.IconSize
        Me.IconMerginPixelBar.Value = ExtraSettings.IconMargin
        ' The integer margin converts to text implicitly, with no format string.
        Me.IconMerginPixelLabel.Text = ExtraSettings.IconMargin
        ' LayerSpanZ scaled by 10: 2.5 becomes position 25.
        Me.TipSpanZBar.Value = ExtraSettings.LayerSpanZ * 10
        Me.TipSpanZLabel.Text = ExtraSettings.LayerSpanZ.ToString("F1")
        ' The three perspective values share the times-20 scale, e.g. 1.25 becomes position 25.
        Me.PerspectivePowerBar.Value = ExtraSettings.PerspectivePower * 20
        Me.PerspectivePowerLabel.Text = ExtraSettings.PerspectivePower.ToString("F2")
        Me.PerspectiveXRatioBar.Value = ExtraSettings.PerspectiveXRatio * 20
        Me.PerspectiveXRatioLabel.Text = ExtraSettings.PerspectiveXRatio.ToString("F2")
        Me.PerspectiveYRatioBar.Value = ExtraSettings.PerspectiveYRatio * 20
        Me.PerspectiveYRatioLabel.Text = ExtraSettings.PerspectiveYRatio.ToString("F2")
        ' Fog density is divided by 4 for the bar: a density of 100 gives position 25, and the
        ' label keeps the unscaled number.
        Me.FogDensityBar.Value = ExtraSettings.FogDensity / 4
        Me.FogDensityLabel.Text = ExtraSettings.FogDensity
        Me.RenderingDepthNumericUpDown.Value = ExtraSettings.RenderingDepth
        GraphicsUtil.StyleLabel(Me.SelectedRectColor1Label, ExtraSettings.SelectColor1)
        GraphicsUtil.StyleLabel(Me.SelectedRectColor2Label, ExtraSettings.SelectColor2)
        Me.BitmapThumbnailMaxSizeNumericUpDown.Value = ExtraSettings.BitmapThumbnailMaxSize
        Me.AnimationEffectSpeedRateBar.Value = ExtraSettings.AnimationEffectSpeedRate * 10
        ' Assigned without a format string, so a rate of 2 shows as "2" and 1.5 as "1.5", unlike
        ' the fixed-decimal labels.
        Me.AnimationEffectSpeedRateLabel.Text = ExtraSettings.AnimationEffectSpeedRate
        Me.ExtendFolderLayerCheckBox.Checked = ExtraSettings.ExtendFolderLayer
        GraphicsUtil.StyleLabel(Me.ExtendFolderSymbolColorLabel, ExtraSettings.ExtendFolderSymbolColor)
        Me.GridVisibleCheckBox.Checked = ExtraSettings.GridVisible
        ' The enum's integer value is used directly as the item index, so the enum order must
        ' match the order of this combo box's items.
        Me.ExtendFolderFileDeployOrderComboBox.SelectedIndex = CInt(ExtraSettings.ExtendFolderFileDeployOrder)
        GraphicsUtil.StyleLabel(Me.GridColorLabel, ExtraSettings.GridColor)
        Me.CaptionFontLabel.Text = GraphicsUtil.DescribeFont(ExtraSettings.CaptionFont)
        GraphicsUtil.StyleLabel(Me.CaptionBackColorLabel, ExtraSettings.CaptionBackColor)
        GraphicsUtil.StyleLabel(Me.CaptionForeColorLabel, ExtraSettings.CaptionForeColor)
        ' Relies on FillFileNameFormatItems listing its three items in CaptionKind order.
        Me.CaptionDefaultKindComboBox.SelectedIndex = CInt(ExtraSettings.CaptionDefaultType)
        Me.LayerTitleVisibleCheckBox.Checked = ExtraSettings.TitleVisible
        Me.LayerTitleFontLabel.Text = GraphicsUtil.DescribeFont(ExtraSettings.TitleFont)
        GraphicsUtil.StyleLabel(Me.LayerTitleForeColorLabel, ExtraSettings.TitleForeColor)
        Me.LayerTitleDirectionComboBox.SelectedIndex = CInt(ExtraSettings.TitleDirection)
        GraphicsUtil.StyleLabel(Me.TenkeyOddNumberColorLabel, ExtraSettings.TenkeyOddColor)
        GraphicsUtil.StyleLabel(Me.TenkeyEvenNumberColorLabel, ExtraSettings.TenkeyEvenColor)
        ' The index comes from the HintState value; FillKeyPatternItems lists four items, so the
        ' value must fall between 0 and 3.
        Me.TenkeyGuideTypeComboBox.SelectedIndex = CInt(ExtraSettings.TenkeyGuidanceType)
        Me.TenkeyGuideFontLabel.Text = GraphicsUtil.DescribeFont(ExtraSettings.TenkeyFont)
        Me.CenterGuideVisibleCheckBox.Checked = ExtraSettings.CenterGuideVisible
        GraphicsUtil.StyleLabel(Me.CenterGuideColorLabel, ExtraSettings.CenterGuideColor)
        Me.RadarVisibleCheckBox.Checked = ExtraSettings.RadarVisible
        GraphicsUtil.StyleLabel(Me.RadarBlipColorLabel, ExtraSettings.RadarBlipColor)
        GraphicsUtil.StyleLabel(Me.RadarBackColorLabel, ExtraSettings.RadarBackColor)
        GraphicsUtil.StyleLabel(Me.RadarVisibleAreaColorLabel, ExtraSettings.RadarVisibleAreaColor)
        ' FillEightPositionItems gives eight items, so RadarPosition must convert to 0 through 7.
        Me.RadarPositionComboBox.SelectedIndex = CInt(ExtraSettings.RadarPosition)
        Me.RadarWidthPixelNumericUpDown.Value = ExtraSettings.RadarWidth
        Me.GuidanceVisibleCheckBox.Checked = ExtraSettings.GuidanceVisible
        Me.GuidanceFontLabel.Text = GraphicsUtil.DescribeFont(ExtraSettings.GuidanceFont)
        GraphicsUtil.StyleLabel(Me.GuidanceForeColorLabel, ExtraSettings.GuidanceForeColor)
        GraphicsUtil.StyleLabel(Me.GuidanceBackColorLabel, ExtraSettings.GuidanceBackColor)
        ' FillSixPositionItems gives six items, so GuidanceDirection must convert to 0 through 5.
        Me.GuidanceDirectionComboBox.SelectedIndex = CInt(ExtraSettings.GuidanceDirection)
        ' Cleared only at the end, so an exception partway through leaves _loading True and
        ' silences later RaiseChanged calls.
        Me._loading = False
    End Sub

    ''' <summary>
    ''' Returns only whether OK was pressed; it does not hand back the font, so callers read
    ''' FontPicker.Font afterwards.
    ''' </summary>
    Private Function ChooseFont(ByVal e As Font) As Boolean
        Me.FontPicker.Font = e
        ' Color, help and apply are hidden so the dialog returns just a typeface and size.
        Me.FontPicker.ShowColor = False
        Me.FontPicker.ShowHelp = False
        Me.FontPicker.ShowApply = False
        If Me.FontPicker.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' The chosen color comes back through the ByRef parameter. Callers pass a property, which VB
    ''' copies in and writes back through the property setter after the call returns.
    ''' </summary>
    Private Function ChooseColor(ByRef e As Color) As Boolean
        Me.ColorPicker.Color = e
        Me.ColorPicker.AnyColor = True
        If Me.ColorPicker.ShowDialog(Me.Parent) = Windows.Forms.DialogResult.OK Then
            ' Written only on OK, so a cancelled dialog leaves the caller's color as it was.
            e = Me.ColorPicker.Color
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Maps a MouseButtons value to its position in FillMouseButtonItems: None 0, Left 1, Right 2,
    ''' Middle 3, XButton1 4, XButton2 5.
    ''' </summary>
    Private Function MouseButtonsToIndex(ByVal e As System.Windows.Forms.MouseButtons) As Integer
        Select Case e
            Case Windows.Forms.MouseButtons.None
                Return 0
            Case Windows.Forms.MouseButtons.Left
                Return 1
            Case Windows.Forms.MouseButtons.Right
                Return 2
            Case Windows.Forms.MouseButtons.Middle
                Return 3
            Case Windows.Forms.MouseButtons.XButton1
                Return 4
            Case Windows.Forms.MouseButtons.XButton2
                Return 5
            ' MouseButtons is a flags enum; a combination such as Left Or Right matches no case
            ' and falls back to index 0, the same as None.
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' The inverse of MouseButtonsToIndex, used by the eight trigger handlers; index 4 gives
    ''' XButton1.
    ''' </summary>
    Private Function IndexToMouseButtons(ByVal e As Integer) As System.Windows.Forms.MouseButtons
        Select Case e
            Case 0
                Return Windows.Forms.MouseButtons.None
            Case 1
                Return Windows.Forms.MouseButtons.Left
            Case 2
                Return Windows.Forms.MouseButtons.Right
            Case 3
                Return Windows.Forms.MouseButtons.Middle
            Case 4
                Return Windows.Forms.MouseButtons.XButton1
            Case 5
                Return Windows.Forms.MouseButtons.XButton2
            ' Index -1, which SelectedIndex reports when nothing is selected, and any index past 5
            ' both give None.
            Case Else
                Return Windows.Forms.MouseButtons.None
        End Select
    End Function

    ''' <summary>
    ''' Fills a trigger combo box with six items whose order must stay in step with
    ''' MouseButtonsToIndex and IndexToMouseButtons.
    ''' </summary>
    Private Sub FillMouseButtonItems(ByVal e As System.Windows.Forms.ComboBox)
        With e
            ' Clearing first lets LoadSettingsIntoControls run again, as ResetToDefaults does,
            ' without adding duplicate items.
            .Items.Clear()
            .Items.Add("なし")
            .Items.Add("左ﾎﾞﾀﾝ")
            .Items.Add("右ﾎﾞﾀﾝ")
            .Items.Add("中ﾎﾞﾀﾝ")
            .Items.Add("拡張ﾎﾞﾀﾝ1")
            .Items.Add("拡張ﾎﾞﾀﾝ2")
        End With
    End Sub

    ''' <summary>
    ''' The item index is cast to and from AppSettings.CaptionKind for CaptionDefaultKindComboBox.
    ''' </summary>
    Private Sub FillFileNameFormatItems(ByVal e As System.Windows.Forms.ComboBox)
        With e
            ' Cleared on each load so repeated calls keep exactly three items, matching
            ' CaptionKind's values 0 to 2.
            .Items.Clear()
            .Items.Add("ファイル名(拡張子付)")
            .Items.Add("ファイル名(拡張子無)")
            .Items.Add("フルパス")
        End With
    End Sub

    ''' <summary>
    ''' The item index is cast to and from AppSettings.TitlePlacement for LayerTitleDirectionComboBox.
    ''' </summary>
    Private Sub FillCornerItems(ByVal e As System.Windows.Forms.ComboBox)
        With e
            ' Six items in the order TitlePlacement values are cast from; index 3 is BottomRight.
            .Items.Clear()
            .Items.Add("TopLeft")
            .Items.Add("TopCenter")
            .Items.Add("TopRight")
            .Items.Add("BottomRight")
            .Items.Add("BottomCenter")
            .Items.Add("BottomLeft")
        End With
    End Sub

    ''' <summary>
    ''' The item index is cast to and from ShortcutLabel.HintState for TenkeyGuideTypeComboBox.
    ''' </summary>
    Private Sub FillKeyPatternItems(ByVal e As System.Windows.Forms.ComboBox)
        With e
            .Items.Clear()
            .Items.Add("表示しない")
            .Items.Add("1,2,3～7,8,9")
            .Items.Add("j,k,l～7,8,9")
            .Items.Add("z,x,c～q,w,e")
        End With
    End Sub

    ''' <summary>
    ''' The item index is cast to and from AppSettings.RadarAnchor for RadarPositionComboBox. The eight items
    ''' go round clockwise.
    ''' </summary>
    Private Sub FillEightPositionItems(ByVal e As System.Windows.Forms.ComboBox)
        With e
            ' Clockwise from TopLeft: index 0 is TopLeft and index 7 is MiddleLeft.
            .Items.Clear()
            .Items.Add("TopLeft")
            .Items.Add("TopCenter")
            .Items.Add("TopRight")
            .Items.Add("MiddleRight")
            .Items.Add("BottomRight")
            .Items.Add("BottonCenter")
            .Items.Add("BottomLeft")
            .Items.Add("MiddleLeft")
        End With
    End Sub

    ''' <summary>
    ''' The item index is cast to and from AppSettings.GuidancePlacement for GuidanceDirectionComboBox.
    ''' </summary>
    Private Sub FillSixPositionItems(ByVal e As System.Windows.Forms.ComboBox)
        With e
            ' No centre positions here: index 0 is TopLeft and index 2 is MiddleRight.
            .Items.Clear()
            .Items.Add("TopLeft")
            .Items.Add("TopRight")
            .Items.Add("MiddleRight")
            .Items.Add("BottomRight")
            .Items.Add("BottomLeft")
            .Items.Add("MiddleLeft")
        End With
    End Sub

    'スクロールバーの値変更
    Private Sub OnIconMarginChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles IconMerginPixelBar.Scroll
        ' The bar holds the margin unscaled, so position 8 stores a margin of 8.
        ExtraSettings.IconMargin = IconMerginPixelBar.Value
        IconMerginPixelLabel.Text = ExtraSettings.IconMargin
        RaiseChanged(False)
    End Sub

    'スクロールバーの値変更
    Private Sub OnLayerSpanZChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TipSpanZBar.Scroll
        ' Dividing by 10.0 forces floating-point division: position 25 gives a span of 2.5, shown
        ' as "2.5".
        ExtraSettings.LayerSpanZ = TipSpanZBar.Value / 10.0
        TipSpanZLabel.Text = ExtraSettings.LayerSpanZ.ToString("F1")
        RaiseChanged(False)
    End Sub

    'スクロールバーの値変更
    Private Sub OnPerspectivePowerChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PerspectivePowerBar.Scroll
        ' Position 25 divided by 20.0 gives a power of 1.25, shown as "1.25".
        ExtraSettings.PerspectivePower = PerspectivePowerBar.Value / 20.0
        PerspectivePowerLabel.Text = ExtraSettings.PerspectivePower.ToString("F2")
        RaiseChanged(False)
    End Sub

    'スクロールバーの値変更
    Private Sub OnBackgroundOpacityChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackGroundOpacityBar.Scroll
        ' Position 25 divided by 50.0 gives an opacity of 0.5, shown as "0.50".
        ExtraSettings.BackgroundOpacity = BackGroundOpacityBar.Value / 50.0
        BackGroundOpacityLabel.Text = ExtraSettings.BackgroundOpacity.ToString("F2")
        RaiseChanged(False)
    End Sub

    'スクロールバーの値変更
    Private Sub OnPerspectiveXRatioChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PerspectiveXRatioBar.Scroll
        ' Same times-20 scale as the power bar; this handler and OnPerspectiveYRatioChanged are
        ' the only ones that pass True, so the host receives ImmediateChange instead of
        ' ValueChanged.
        ExtraSettings.PerspectiveXRatio = PerspectiveXRatioBar.Value / 20.0
        PerspectiveXRatioLabel.Text = ExtraSettings.PerspectiveXRatio.ToString("F2")
        RaiseChanged(True)
    End Sub

    'スクロールバーの値変更
    Private Sub OnPerspectiveYRatioChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PerspectiveYRatioBar.Scroll
        ' Position 15 gives a ratio of 0.75; this also raises ImmediateChange.
        ExtraSettings.PerspectiveYRatio = PerspectiveYRatioBar.Value / 20.0
        PerspectiveYRatioLabel.Text = ExtraSettings.PerspectiveYRatio.ToString("F2")
        RaiseChanged(True)
    End Sub

    'スクロールバーの値変更
    Private Sub OnMouseMoveRateXChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MouseMoveXBar.Scroll
        ' Position 15 gives a rate of 1.5, shown with one decimal.
        ExtraSettings.MouseMoveRateX = MouseMoveXBar.Value / 10.0
        MouseMoveXLabel.Text = ExtraSettings.MouseMoveRateX.ToString("F1")
        RaiseChanged(False)
    End Sub

    'スクロールバーの値変更
    Private Sub OnMouseMoveRateYChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MouseMoveYBar.Scroll
        ExtraSettings.MouseMoveRateY = MouseMoveYBar.Value / 10.0
        MouseMoveYLabel.Text = ExtraSettings.MouseMoveRateY.ToString("F1")
        RaiseChanged(False)
    End Sub

    'スクロールバーの値変更
    Private Sub OnMouseWheelZoomRateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MouseWheelZoomBar.Scroll
        ' Position 5 divided by 20.0 gives a zoom rate of 0.25.
        ExtraSettings.MouseWheelZoomRate = MouseWheelZoomBar.Value / 20.0
        MouseWheelZoomLabel.Text = ExtraSettings.MouseWheelZoomRate.ToString("F2")
        RaiseChanged(False)
    End Sub

    'チェック変更
    Private Sub OnInvertXChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MouseInvertedXCheckBox.CheckedChanged
        ' The checkbox maps to only two modes: checked to Inverted, unchecked to Normal.
        If Me.MouseInvertedXCheckBox.Checked Then
            ExtraSettings.MouseInvertX = AppSettings.InvertMode.Inverted
        Else
            ExtraSettings.MouseInvertX = AppSettings.InvertMode.Normal
        End If
        RaiseChanged(False)
    End Sub

    'チェック変更
    Private Sub OnInvertYChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MouseInvertedYCheckBox.CheckedChanged
        If Me.MouseInvertedYCheckBox.Checked Then
            ExtraSettings.MouseInvertY = AppSettings.InvertMode.Inverted
        Else
            ExtraSettings.MouseInvertY = AppSettings.InvertMode.Normal
        End If
        RaiseChanged(False)
    End Sub

    'チェック変更
    Private Sub OnInvertWheelChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MouseInvertedWheelCheckBox.CheckedChanged
        If Me.MouseInvertedWheelCheckBox.Checked Then
            ExtraSettings.MouseInvertWheel = AppSettings.InvertMode.Inverted
        Else
            ExtraSettings.MouseInvertWheel = AppSettings.InvertMode.Normal
        End If
        RaiseChanged(False)
    End Sub

    'チェック変更
    Private Sub OnMouseRestoreChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MouseRestoreAxisCheckBox.CheckedChanged
        ' Also runs while LoadSettingsIntoControls sets Checked; it then writes back the same
        ' value, and RaiseChanged returns at once.
        ExtraSettings.MouseRestore = Me.MouseRestoreAxisCheckBox.Checked
        RaiseChanged(False)
    End Sub

    'スクロールバーの値変更
    Private Sub OnBackgroundWidthChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackGroundSizeXBar.Scroll
        ' Position 15 gives a width factor of 1.5.
        ExtraSettings.BackgroundSizeWidth = Me.BackGroundSizeXBar.Value / 10.0
        Me.BackGroundSizeXLabel.Text = ExtraSettings.BackgroundSizeWidth.ToString("F1")
        RaiseChanged(False)
    End Sub

    'スクロールバーの値変更
    Private Sub OnBackgroundHeightChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackGroundSizeYBar.Scroll
        ExtraSettings.BackgroundSizeHeight = Me.BackGroundSizeYBar.Value / 10.0
        Me.BackGroundSizeYLabel.Text = ExtraSettings.BackgroundSizeHeight.ToString("F1")
        RaiseChanged(False)
    End Sub

    'ボタンクリック
    Private Sub PickBackgroundColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackGroundBackColorButton.Click
        ' ChooseColor writes the new color back through the property; the label and notification
        ' are refreshed only when OK was pressed.
        If ChooseColor(ExtraSettings.BackgroundColor) Then
            GraphicsUtil.StyleLabel(Me.BackGroundBackColorLabel, ExtraSettings.BackgroundColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub OnFileExecuteTriggerChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileExecuteTriggerComboBox.SelectedIndexChanged
        ' During loading this writes back the value just shown; since MouseButtonsToIndex folds
        ' unknown values to 0, a stored combination comes back here as None.
        ExtraSettings.LauncherTriggerFileExecute = Me.IndexToMouseButtons(Me.FileExecuteTriggerComboBox.SelectedIndex)
        RaiseChanged(False)
    End Sub

    Private Sub OnFileExplorerTriggerChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileExplorerTriggerComboBox.SelectedIndexChanged
        ExtraSettings.LauncherTriggerFileExplorer = Me.IndexToMouseButtons(Me.FileExplorerTriggerComboBox.SelectedIndex)
        RaiseChanged(False)
    End Sub

    Private Sub OnFolderExtendTriggerChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FolderExtendTriggerComboBox.SelectedIndexChanged
        ExtraSettings.LauncherTriggerFolderExtend = Me.IndexToMouseButtons(Me.FolderExtendTriggerComboBox.SelectedIndex)
        RaiseChanged(False)
    End Sub

    Private Sub OnFolderExplorerTriggerChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FolderExplorerTriggerComboBox.SelectedIndexChanged
        ExtraSettings.LauncherTriggerFolderExplorer = Me.IndexToMouseButtons(Me.FolderExplorerTriggerComboBox.SelectedIndex)
        RaiseChanged(False)
    End Sub

    Private Sub OnContextMenuTriggerChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContextMenuTriggerComboBox.SelectedIndexChanged
        ExtraSettings.LauncherTriggerContextMenu = Me.IndexToMouseButtons(Me.ContextMenuTriggerComboBox.SelectedIndex)
        RaiseChanged(False)
    End Sub

    Private Sub OnBackwardTriggerChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackwardTriggerComboBox.SelectedIndexChanged
        ExtraSettings.LauncherTriggerBackward = Me.IndexToMouseButtons(Me.BackwardTriggerComboBox.SelectedIndex)
        RaiseChanged(False)
    End Sub

    Private Sub OnBlankVanishTriggerChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BlankVanishTriggerComboBox.SelectedIndexChanged
        ExtraSettings.LauncherTriggerBlankVanish = Me.IndexToMouseButtons(Me.BlankVanishTriggerComboBox.SelectedIndex)
        RaiseChanged(False)
    End Sub

    Private Sub OnBlankBackwardTriggerChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BlankBackwardTriggerComboBox.SelectedIndexChanged
        ExtraSettings.LauncherTriggerBlankBackward = Me.IndexToMouseButtons(Me.BlankBackwardTriggerComboBox.SelectedIndex)
        RaiseChanged(False)
    End Sub

    Private Sub OnIconSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipSizePixelNumericUpDown.ValueChanged
        ' The NumericUpDown handlers alone check ExtraSettings for Nothing before use, since their
        ' ValueChanged can fire before the property is assigned.
        If ExtraSettings Is Nothing Then Exit Sub
        ' Convert.ToInt32 rounds the Decimal value; with the control's default zero decimal places
        ' it is already whole.
        ExtraSettings.IconSize = Convert.ToInt32(Me.TipSizePixelNumericUpDown.Value)
        RaiseChanged(False)
    End Sub

    Private Sub OnFogDensityChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FogDensityBar.Scroll
        ' The inverse of the load-time division: position 25 stores a density of 100, so the bar
        ' can only produce multiples of 4.
        ExtraSettings.FogDensity = Me.FogDensityBar.Value * 4
        Me.FogDensityLabel.Text = ExtraSettings.FogDensity
        RaiseChanged(False)
    End Sub

    Private Sub OnRenderingDepthChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenderingDepthNumericUpDown.ValueChanged
        If ExtraSettings Is Nothing Then Exit Sub
        ExtraSettings.RenderingDepth = Convert.ToInt32(Me.RenderingDepthNumericUpDown.Value)
        RaiseChanged(False)
    End Sub

    Private Sub PickSelectColor1(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectedRectColor1Button.Click
        ' The first of two selection colors; each has its own label refreshed from the stored
        ' color.
        If ChooseColor(ExtraSettings.SelectColor1) Then
            GraphicsUtil.StyleLabel(Me.SelectedRectColor1Label, ExtraSettings.SelectColor1)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickSelectColor2(ByVal sender As Object, ByVal e As System.EventArgs) Handles SelectedRectColor2Button.Click
        If ChooseColor(ExtraSettings.SelectColor2) Then
            GraphicsUtil.StyleLabel(Me.SelectedRectColor2Label, ExtraSettings.SelectColor2)
            RaiseChanged(False)
        End If
    End Sub

    ''' <summary>
    ''' Same Nothing guard and integer conversion as the other NumericUpDown handlers.
    ''' </summary>
    Private Sub OnThumbnailMaxSizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BitmapThumbnailMaxSizeNumericUpDown.ValueChanged
        If ExtraSettings Is Nothing Then Exit Sub
        ExtraSettings.BitmapThumbnailMaxSize = Convert.ToInt32(Me.BitmapThumbnailMaxSizeNumericUpDown.Value)
        RaiseChanged(False)
    End Sub

    'チェック変更
    Private Sub OnExtendFolderLayerChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtendFolderLayerCheckBox.CheckedChanged
        ' Also fires during loading; the write-back is harmless because it stores the value that
        ' is already there.
        ExtraSettings.ExtendFolderLayer = Me.ExtendFolderLayerCheckBox.Checked
        RaiseChanged(False)
    End Sub

    ''' <summary>
    ''' This handler is wired to ExtendFolderFileDeployOrderButton but edits ExtendFolderSymbolColor
    ''' and refreshes ExtendFolderSymbolColorLabel.
    ''' </summary>
    Private Sub PickExtendFolderSymbolColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtendFolderFileDeployOrderButton.Click
        If ChooseColor(ExtraSettings.ExtendFolderSymbolColor) Then
            GraphicsUtil.StyleLabel(Me.ExtendFolderSymbolColorLabel, ExtraSettings.ExtendFolderSymbolColor)
            RaiseChanged(False)
        End If
    End Sub

    'チェック変更
    Private Sub OnGridVisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVisibleCheckBox.CheckedChanged
        ExtraSettings.GridVisible = Me.GridVisibleCheckBox.Checked
        RaiseChanged(False)
    End Sub

    Private Sub PickGridColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridColorButton.Click
        If ChooseColor(ExtraSettings.GridColor) Then
            GraphicsUtil.StyleLabel(Me.GridColorLabel, ExtraSettings.GridColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickCaptionFont(ByVal sender As Object, ByVal e As System.EventArgs) Handles CaptionFontButton.Click
        ' ChooseFont only reports OK, so the chosen font is read from FontPicker.Font on the next
        ' line; on Cancel CaptionFont is left alone.
        If ChooseFont(ExtraSettings.CaptionFont) Then
            ExtraSettings.CaptionFont = Me.FontPicker.Font
            Me.CaptionFontLabel.Text = GraphicsUtil.DescribeFont(ExtraSettings.CaptionFont)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickCaptionBackColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles CaptionBackColorButton.Click
        If ChooseColor(ExtraSettings.CaptionBackColor) Then
            GraphicsUtil.StyleLabel(Me.CaptionBackColorLabel, ExtraSettings.CaptionBackColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickCaptionForeColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles CaptionForeColorButton.Click
        If ChooseColor(ExtraSettings.CaptionForeColor) Then
            GraphicsUtil.StyleLabel(Me.CaptionForeColorLabel, ExtraSettings.CaptionForeColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub OnFileNameFormatChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CaptionDefaultKindComboBox.SelectedIndexChanged
        ' SelectedIndex is cast straight to CaptionKind, so a selection of -1 would store a value
        ' that is not one of the three listed items.
        ExtraSettings.CaptionDefaultType = CType(Me.CaptionDefaultKindComboBox.SelectedIndex, AppSettings.CaptionKind)
        RaiseChanged(False)
    End Sub

    'チェック変更
    Private Sub OnTitleVisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LayerTitleVisibleCheckBox.CheckedChanged
        ExtraSettings.TitleVisible = Me.LayerTitleVisibleCheckBox.Checked
        RaiseChanged(False)
    End Sub

    Private Sub PickTitleFont(ByVal sender As Object, ByVal e As System.EventArgs) Handles LayerTitleFontButton.Click
        ' Same pattern as PickCaptionFont: the font is copied from FontPicker after OK, then
        ' described in the label.
        If ChooseFont(ExtraSettings.TitleFont) Then
            ExtraSettings.TitleFont = Me.FontPicker.Font
            Me.LayerTitleFontLabel.Text = GraphicsUtil.DescribeFont(ExtraSettings.TitleFont)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickTitleForeColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles LayerTitleForeColorButton.Click
        If ChooseColor(ExtraSettings.TitleForeColor) Then
            GraphicsUtil.StyleLabel(Me.LayerTitleForeColorLabel, ExtraSettings.TitleForeColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub OnCornerChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LayerTitleDirectionComboBox.SelectedIndexChanged
        ' Index 3 casts to BottomRight in the order FillCornerItems lists the items.
        ExtraSettings.TitleDirection = CType(Me.LayerTitleDirectionComboBox.SelectedIndex, AppSettings.TitlePlacement)
        RaiseChanged(False)
    End Sub

    Private Sub PickTenkeyOddColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles TenkeyOddNumberColorButton.Click
        If ChooseColor(ExtraSettings.TenkeyOddColor) Then
            GraphicsUtil.StyleLabel(Me.TenkeyOddNumberColorLabel, ExtraSettings.TenkeyOddColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickTenkeyEvenColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles TenkeyEvenNumberColorButton.Click
        If ChooseColor(ExtraSettings.TenkeyEvenColor) Then
            GraphicsUtil.StyleLabel(Me.TenkeyEvenNumberColorLabel, ExtraSettings.TenkeyEvenColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub OnKeyPatternChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TenkeyGuideTypeComboBox.SelectedIndexChanged
        ' The index is cast to ShortcutLabel.HintState, not to an AppSettings type as the other
        ' combo boxes use.
        ExtraSettings.TenkeyGuidanceType = CType(Me.TenkeyGuideTypeComboBox.SelectedIndex, ShortcutLabel.HintState)
        RaiseChanged(False)
    End Sub

    Private Sub PickTenkeyFont(ByVal sender As Object, ByVal e As System.EventArgs) Handles TenkeyGuideFontButton.Click
        ' Same pattern as the other font buttons; TenkeyGuideFontLabel shows the new font's
        ' description.
        If ChooseFont(ExtraSettings.TenkeyFont) Then
            ExtraSettings.TenkeyFont = Me.FontPicker.Font
            Me.TenkeyGuideFontLabel.Text = GraphicsUtil.DescribeFont(ExtraSettings.TenkeyFont)
            RaiseChanged(False)
        End If
    End Sub

    'チェック変更
    Private Sub OnCenterGuideVisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CenterGuideVisibleCheckBox.CheckedChanged
        ExtraSettings.CenterGuideVisible = Me.CenterGuideVisibleCheckBox.Checked
        RaiseChanged(False)
    End Sub

    Private Sub PickCenterGuideColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles CenterGuideColorButton.Click
        If ChooseColor(ExtraSettings.CenterGuideColor) Then
            GraphicsUtil.StyleLabel(Me.CenterGuideColorLabel, ExtraSettings.CenterGuideColor)
            RaiseChanged(False)
        End If
    End Sub

    'チェック変更
    Private Sub OnRadarVisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadarVisibleCheckBox.CheckedChanged
        ExtraSettings.RadarVisible = Me.RadarVisibleCheckBox.Checked
        RaiseChanged(False)
    End Sub

    Private Sub PickRadarBlipColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadarBlipColorButton.Click
        If ChooseColor(ExtraSettings.RadarBlipColor) Then
            GraphicsUtil.StyleLabel(Me.RadarBlipColorLabel, ExtraSettings.RadarBlipColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickRadarBackColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadarBackColorButton.Click
        If ChooseColor(ExtraSettings.RadarBackColor) Then
            GraphicsUtil.StyleLabel(Me.RadarBackColorLabel, ExtraSettings.RadarBackColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickRadarVisibleAreaColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadarVisibleAreaColorButton.Click
        If ChooseColor(ExtraSettings.RadarVisibleAreaColor) Then
            GraphicsUtil.StyleLabel(Me.RadarVisibleAreaColorLabel, ExtraSettings.RadarVisibleAreaColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub OnPositionLayoutChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadarPositionComboBox.SelectedIndexChanged
        ' Index 7 casts to the eighth RadarAnchor value, MiddleLeft in FillEightPositionItems'
        ' order.
        ExtraSettings.RadarPosition = CType(Me.RadarPositionComboBox.SelectedIndex, AppSettings.RadarAnchor)
        RaiseChanged(False)
    End Sub

    Private Sub OnRadarWidthChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadarWidthPixelNumericUpDown.ValueChanged
        If ExtraSettings Is Nothing Then Exit Sub
        ' Stored as whole pixels through Convert.ToInt32, like the other NumericUpDown handlers.
        ExtraSettings.RadarWidth = Convert.ToInt32(Me.RadarWidthPixelNumericUpDown.Value)
        RaiseChanged(False)
    End Sub

    'チェック変更
    Private Sub OnGuidanceVisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GuidanceVisibleCheckBox.CheckedChanged
        ExtraSettings.GuidanceVisible = Me.GuidanceVisibleCheckBox.Checked
        RaiseChanged(False)
    End Sub

    Private Sub PickGuidanceFont(ByVal sender As Object, ByVal e As System.EventArgs) Handles GuidanceFontButton.Click
        ' Same pattern as the other font buttons, ending with a ValueChanged notification.
        If ChooseFont(ExtraSettings.GuidanceFont) Then
            ExtraSettings.GuidanceFont = Me.FontPicker.Font
            Me.GuidanceFontLabel.Text = GraphicsUtil.DescribeFont(ExtraSettings.GuidanceFont)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickGuidanceForeColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GuidanceForeColorButton.Click
        If ChooseColor(ExtraSettings.GuidanceForeColor) Then
            GraphicsUtil.StyleLabel(Me.GuidanceForeColorLabel, ExtraSettings.GuidanceForeColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickGuidanceBackColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles GuidanceBackColorButton.Click
        If ChooseColor(ExtraSettings.GuidanceBackColor) Then
            GraphicsUtil.StyleLabel(Me.GuidanceBackColorLabel, ExtraSettings.GuidanceBackColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub OnPositionPatternChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GuidanceDirectionComboBox.SelectedIndexChanged
        ' Cast with the six-item order of FillSixPositionItems.
        ExtraSettings.GuidanceDirection = CType(Me.GuidanceDirectionComboBox.SelectedIndex, AppSettings.GuidancePlacement)
        RaiseChanged(False)
    End Sub

#Region "表示"
    'dialogを表示
    Public Sub ShowModal(ByVal e As Form)
        ' The snapshot is taken before the dialog opens, so every edit made while it is open can
        ' be undone.
        Me.TakeSnapshot()
        ' Discard is the default, so every way of closing except OKButton goes through the
        ' restore path in HandleFormClosing.
        Me._closeMode = CloseMode.Discard
        ' Cleared per session, so a second ShowModal call does not prompt because of edits from an
        ' earlier one.
        Me._hasPendingChanges = False
        ' Blocks until the form closes; ShowModal does not reload the controls, so the caller runs
        ' LoadSettingsIntoControls beforehand.
        Me.ShowDialog(e)
    End Sub
#End Region

#Region "数値保存"
    '数値保存
    Private Sub TakeSnapshot()
        ' This copy is what CancelAndClose and HandleFormClosing pass to CopyFrom.
        Me._displaySettings = ExtraSettings.Clone
    End Sub
#End Region

    Private Sub CancelAndClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelCloseButton.Click
        ' Restores the snapshot before closing, so the host sees the original values when the
        ' following ValueChanged arrives.
        ExtraSettings.CopyFrom(Me._displaySettings)
        ' The host is notified only if something was edited; otherwise it has nothing to refresh.
        If Me._hasPendingChanges = True Then
            RaiseChanged(False)
        End If
        ' Close still runs HandleFormClosing in Discard mode; with edits pending it asks again,
        ' and on OK copies the snapshot once more and raises CloseRequested.
        Me.Close()
    End Sub

    '初期化
    Private Sub ResetToDefaults(ByVal sender As Object, ByVal e As System.EventArgs) Handles RestoreDefaultButton.Click
        ' Button2 makes Cancel the default button, so pressing Enter does not reset anything.
        If MessageBox.Show("全体設定をインストール時の状態に戻しますか？", "全体設定値の復元確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then Exit Sub
        ' Only ExtraSettings changes here; the snapshot is untouched, so closing in Discard mode
        ' still restores the values from before the dialog opened. The controls then show the
        ' defaults.
        ExtraSettings.ApplyGeneralDefaults()
        ' Reloading under _loading keeps the many control events from each notifying the host; the
        ' single RaiseChanged below replaces them.
        Me.LoadSettingsIntoControls()
        ' Marks pending changes, so closing without OK will still prompt and restore the snapshot.
        RaiseChanged(False)
    End Sub

    Private Sub ConfirmAndClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' Switching to Confirm makes HandleFormClosing skip both the prompt and the restore, so
        ' the edits in ExtraSettings stay.
        Me._closeMode = CloseMode.Confirm
        Me.Close()
    End Sub

#Region "変更、通知"
    ''' <summary>
    ''' The central notification path for control handlers; the Boolean chooses between
    ''' ImmediateChange for True and ValueChanged for False.
    ''' </summary>
    Private Sub RaiseChanged(ByVal e As Boolean)
        ' During LoadSettingsIntoControls nothing is marked or raised, so programmatic control
        ' updates never count as edits.
        If Me._loading = True Then Exit Sub
        ' Set before the event is raised, so pending state is recorded whatever the host's handler
        ' does.
        Me._hasPendingChanges = True
        If e Then
            RaiseEvent ImmediateChange()
        Else
            RaiseEvent ValueChanged()
        End If
    End Sub
#End Region

    '閉じきる直前
#Region "破棄"
    ''' <summary>
    ''' Runs for every close while the dialog is open, including ones started by CancelAndClose,
    ''' ConfirmAndClose or the window's close box.
    ''' </summary>
    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When the owner form is closing, nothing is restored and no prompt appears, so
        ' ExtraSettings keeps any edits.
        If e.CloseReason = CloseReason.FormOwnerClosing Then Exit Sub
        ' Confirm mode, set only by OKButton, skips the whole block and keeps the edits.
        If Me._closeMode = CloseMode.Discard Then
            ' Asks only when edits are pending; Button2 makes Cancel the default, and choosing it
            ' sets e.Cancel so the dialog stays open with the edits kept.
            If (Me._hasPendingChanges = True AndAlso MessageBox.Show("全体設定を取り消しますか？", "全体設定取り消し確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel) Then
                e.Cancel = True
            Else
                ' Rolls ExtraSettings back to the ShowModal snapshot, then tells the host through
                ' CloseRequested.
                ExtraSettings.CopyFrom(Me._displaySettings)
                RaiseEvent CloseRequested()
            End If
        End If
    End Sub
#End Region

    Private Sub OnAnimationSpeedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnimationEffectSpeedRateBar.Scroll
        ' Position 15 gives a rate of 1.5; the label shows the plain Double text.
        ExtraSettings.AnimationEffectSpeedRate = AnimationEffectSpeedRateBar.Value / 10.0
        AnimationEffectSpeedRateLabel.Text = ExtraSettings.AnimationEffectSpeedRate
        RaiseChanged(False)
    End Sub

    Private Sub OnDeployOrderChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtendFolderFileDeployOrderComboBox.SelectedIndexChanged
        ' The index casts to DeployOrder in the same order LoadSettingsIntoControls used to select
        ' it.
        ExtraSettings.ExtendFolderFileDeployOrder = CType(ExtendFolderFileDeployOrderComboBox.SelectedIndex, AppSettings.DeployOrder)
        RaiseChanged(False)
    End Sub

    'チェック変更
    Private Sub OnUseScreenshotChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackGroundUseScreenshotCheckBox.CheckedChanged
        ' A plain Boolean mirror of the checkbox, like the other visibility settings.
        ExtraSettings.UseScreenshot = BackGroundUseScreenshotCheckBox.Checked
        RaiseChanged(False)
    End Sub

#Region "壁紙ファイルを開く"
    Private Sub PickWallpaperFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackGroundPictureFileNameButton.Click
        ' Starting from the stored path shows the current wallpaper as the default selection.
        Me.FilePicker.FileName = ExtraSettings.PictureFileName
        ' The initial folder is set only when a path is stored; otherwise the dialog keeps
        ' whatever InitialDirectory it had.
        If ExtraSettings.PictureFileName <> "" Then Me.FilePicker.InitialDirectory = System.IO.Path.GetDirectoryName(ExtraSettings.PictureFileName)
        Me.FilePicker.ReadOnlyChecked = False
        Me.FilePicker.ShowHelp = False
        Me.FilePicker.ShowReadOnly = False
        Me.FilePicker.Title = "壁紙ファイルの指定"
        ' Only OK changes anything; a cancelled dialog leaves the stored path and the text box
        ' alone.
        If Me.FilePicker.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' Marked here directly instead of through RaiseChanged, so neither ValueChanged nor
            ' ImmediateChange fires for this change.
            Me._hasPendingChanges = True
            ExtraSettings.PictureFileName = Me.FilePicker.FileName
            BackGroundPictureFileNameTextBox.Text = ExtraSettings.PictureFileName
            ' The host is told about a new wallpaper through CloseRequested, the same event
            ' HandleFormClosing raises after a restore.
            RaiseEvent CloseRequested()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Runs on Validated, i.e. after focus leaves the text box and validation passed; the typed
    ''' path is stored before it is checked.
    ''' </summary>
    Private Sub OnWallpaperPathEdited(ByVal sender As Object, ByVal e As System.EventArgs) Handles BackGroundPictureFileNameTextBox.Validated
        ExtraSettings.PictureFileName = BackGroundPictureFileNameTextBox.Text
        ' Clearing the path notifies the host but does not mark pending changes, so a later close
        ' without OK does not ask before restoring.
        If ExtraSettings.PictureFileName = "" Then
            RaiseEvent CloseRequested()
        ElseIf System.IO.File.Exists(ExtraSettings.PictureFileName) = False Then
            System.Windows.Forms.MessageBox.Show("ファイルが見つかりません")
        Else
            ' An existing file marks pending changes and notifies the host, as PickWallpaperFile
            ' does.
            Me._hasPendingChanges = True
            RaiseEvent CloseRequested()
        End If
    End Sub

    'チェック変更
    Private Sub OnKeepLastLayerChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles KeepLastLayerCheckBox.CheckedChanged
        ' Like the other checkboxes, this writes back during loading, but RaiseChanged then
        ' returns without raising anything.
        ExtraSettings.KeepLastLayer = KeepLastLayerCheckBox.Checked
        RaiseChanged(False)
    End Sub

End Class
