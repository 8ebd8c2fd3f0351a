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
    Friend WithEvents _mainPanel As System.Windows.Forms.Panel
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
    Friend WithEvents _captionLabel30 As System.Windows.Forms.Label
    Friend WithEvents _captionForeColorButton As System.Windows.Forms.Button
    Friend WithEvents _captionForeColorLabel As System.Windows.Forms.Label
    Friend WithEvents _captionLabel29 As System.Windows.Forms.Label
    Friend WithEvents _captionBackColorButton As System.Windows.Forms.Button
    Friend WithEvents _captionBackColorLabel As System.Windows.Forms.Label
    Friend WithEvents _captionLabel27 As System.Windows.Forms.Label
    Friend WithEvents _captionFontButton As System.Windows.Forms.Button
    Friend WithEvents _captionFontLabel As System.Windows.Forms.Label
    Friend WithEvents _captionLabel25 As System.Windows.Forms.Label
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
