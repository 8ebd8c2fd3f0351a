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
    Friend WithEvents BackGroundOpacityBar As System.Windows.Forms.TrackBar
    Friend WithEvents BackGroundSizeYBar As System.Windows.Forms.TrackBar
    Friend WithEvents BackGroundSizeXBar As System.Windows.Forms.TrackBar
    Friend WithEvents MouseGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents MouseRestoreAxisCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MouseInvertedWheelCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MouseInvertedYCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MouseInvertedXCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MouseLabel2 As System.Windows.Forms.Label
    Friend WithEvents MouseLabel1 As System.Windows.Forms.Label
    Friend WithEvents MouseMoveYBar As System.Windows.Forms.TrackBar
    Friend WithEvents MouseMoveXBar As System.Windows.Forms.TrackBar
    Friend WithEvents BackGroundBackColorButton As System.Windows.Forms.Button
    Friend WithEvents RenderGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents RenderLabel9 As System.Windows.Forms.Label
    Friend WithEvents TipSpanZBar As System.Windows.Forms.TrackBar
    Friend WithEvents RenderingDepthNumericUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents RenderLabel15 As System.Windows.Forms.Label
    Friend WithEvents RenderLabel14 As System.Windows.Forms.Label
    Friend WithEvents FogDensityBar As System.Windows.Forms.TrackBar
    Friend WithEvents RenderLabel13 As System.Windows.Forms.Label
    Friend WithEvents PerspectiveYRatioBar As System.Windows.Forms.TrackBar
    Friend WithEvents RenderLabel12 As System.Windows.Forms.Label
    Friend WithEvents PerspectiveXRatioBar As System.Windows.Forms.TrackBar
    Friend WithEvents RenderLabel11 As System.Windows.Forms.Label
    Friend WithEvents PerspectivePowerBar As System.Windows.Forms.TrackBar
    Friend WithEvents RenderLabel10 As System.Windows.Forms.Label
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

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these fields, and assigning a different control to a
    ''' field moves those handlers onto it. NumericUpDown.Value is a Decimal and throws
    ''' ArgumentOutOfRangeException if set outside Minimum to Maximum.
    ''' </summary>
    Friend WithEvents RadarWidthPixelNumericUpDown As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' SelectedIndex is -1 while no item is chosen, so an index read from these combos can fall
    ''' outside the item list.
    ''' </summary>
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
    Friend WithEvents CancelCloseButton As System.Windows.Forms.Button
    Friend WithEvents OKButton As System.Windows.Forms.Button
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
    Friend WithEvents BackGroundOpacityLabel As System.Windows.Forms.Label
    Friend WithEvents BackGroundSizeYLabel As System.Windows.Forms.Label
    Friend WithEvents BackGroundSizeXLabel As System.Windows.Forms.Label
    Friend WithEvents FogDensityLabel As System.Windows.Forms.Label
    Friend WithEvents PerspectiveYRatioLabel As System.Windows.Forms.Label
    Friend WithEvents PerspectiveXRatioLabel As System.Windows.Forms.Label
    Friend WithEvents PerspectivePowerLabel As System.Windows.Forms.Label
    Friend WithEvents TipSpanZLabel As System.Windows.Forms.Label
    Friend WithEvents IconMerginPixelLabel As System.Windows.Forms.Label
    Friend WithEvents AnimationEffectSpeedRateLabel As System.Windows.Forms.Label
    Friend WithEvents AnimationLabel33 As System.Windows.Forms.Label
    ''' <summary>
    ''' TrackBar.Value is an Integer and throws ArgumentOutOfRangeException when set outside Minimum
    ''' to Maximum, so a stored setting must be clamped before it is loaded here.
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
    Friend WithEvents MouseWheelZoomBar As System.Windows.Forms.TrackBar
    Friend WithEvents MouseWheelLabel78 As System.Windows.Forms.Label
    Friend WithEvents MouseWheelLabel79 As System.Windows.Forms.Label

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
    Private _valueChangedHandler As ValueChangedHandler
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
