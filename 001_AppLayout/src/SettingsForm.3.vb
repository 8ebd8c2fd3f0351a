Partial Public Class SettingsForm
    Inherits Form

    ''' <summary>
    ''' Discard copies the snapshot back when the form closes; Confirm keeps the edited values.
    ''' </summary>
    Private Enum CloseMode As Integer
        Discard = 0
        Confirm = 1
    End Enum

    ''' <summary>
    ''' The events carry no arguments, so a listener has to read the current values from
    ''' ExtraSettings itself.
    ''' </summary>
    Public Delegate Sub GuidanceState()
    Public Delegate Sub ImmediateChangeHandler()
    Public Delegate Sub CloseRequestHandler()

    Public Event ValueChanged As GuidanceState
    Public Event ImmediateChange As ImmediateChangeHandler
    Public Event CloseRequested As CloseRequestHandler

    Public Sub LoadSettingsIntoControls()
        ' Setting Checked, SelectedIndex and NumericUpDown values below raises their change
        ' events, and those handlers write each value straight back into ExtraSettings. _loading
        ' keeps them from raising preview events or marking changes. It has to be cleared at the
        ' end, or no later edit would be reported.
        Me._loading = True
        ' The items must exist before the SelectedIndex assignments below, because an index past
        ' the item count throws.
        Me.FillFileNameFormatItems(Me.EncodingComboBox)
        Me.FillCornerItems(Me.LayoutComboBox)
        Me.FillKeyPatternItems(Me.ThemeComboBox)
        Me.FillEightPositionItems(Me.ChoiceCombo1)
        Me.FillSixPositionItems(Me.ChoiceCombo2)
        Me.FillMouseButtonItems(Me.ChoiceCombo8)
        Me.FillMouseButtonItems(Me.ChoiceCombo7)
        Me.FillMouseButtonItems(Me.ChoiceCombo6)
        Me.FillMouseButtonItems(Me.ChoiceCombo5)
        Me.FillMouseButtonItems(Me.ChoiceCombo4)
        Me.FillMouseButtonItems(Me.ChoiceCombo3)
        Me.FillMouseButtonItems(Me.ChoiceCombo11)
        Me.FillMouseButtonItems(Me.ChoiceCombo10)

        ' The bar handlers listen only to Scroll, which fires on user movement, so these
        ' assignments write nothing back. The stored value times the factor has to lie within the
        ' bar's Minimum and Maximum, or the assignment throws. For example, a rate of 1.5 sets 15,
        ' and 15 read back gives 1.5, so the bar moves in steps of 0.1.
        Me.DepthTrackBar.Value = ExtraSettings.MouseMoveRateX * 10
        Me.CaptionLabel25.Text = ExtraSettings.MouseMoveRateX.ToString("F1")
        Me.SpeedTrackBar.Value = ExtraSettings.MouseMoveRateY * 10
        Me.CaptionLabel24.Text = ExtraSettings.MouseMoveRateY.ToString("F1")
        ' Factor 20 gives steps of 0.05: a zoom rate of 0.25 sets 5.
        Me.ValueSlider2.Value = ExtraSettings.MouseWheelZoomRate * 20
        Me.CaptionLabel64.Text = ExtraSettings.MouseWheelZoomRate.ToString("F2")
        Me.LoopCheckBox.Checked = (ExtraSettings.MouseInvertX = AppSettings.InvertMode.Inverted)
        Me.WrapCheckBox.Checked = (ExtraSettings.MouseInvertY = AppSettings.InvertMode.Inverted)
        Me.SnapCheckBox.Checked = (ExtraSettings.MouseInvertWheel = AppSettings.InvertMode.Inverted)
        Me.ShowGridCheckBox.Checked = ExtraSettings.MouseRestore
        Me.OptionCheck4.Checked = ExtraSettings.KeepLastLayer
        Me.ContrastTrackBar.Value = ExtraSettings.BackgroundSizeWidth * 10
        Me.CaptionLabel28.Text = ExtraSettings.BackgroundSizeWidth.ToString("F1")
        Me.BrightnessTrackBar.Value = ExtraSettings.BackgroundSizeHeight * 10
        Me.CaptionLabel27.Text = ExtraSettings.BackgroundSizeHeight.ToString("F1")
        ' Factor 50 gives opacity steps of 0.02: 0.5 sets 25.
        Me.VolumeTrackBar.Value = ExtraSettings.BackgroundOpacity * 50
        Me.CaptionLabel26.Text = ExtraSettings.BackgroundOpacity.ToString("F2")
        GraphicsUtil.StyleLabel(Me.TitleLabel, ExtraSettings.BackgroundColor)
        Me.EnableCheckBox.Checked = ExtraSettings.UseScreenshot
        Me.NameTextBox.Text = ExtraSettings.PictureFileName
        ' A stored trigger the mapping does not list, such as a combination of buttons, shows as
        ' index 0. The SelectedIndexChanged handler then writes None back into the setting.
        Me.ChoiceCombo8.SelectedIndex = Me.MouseButtonsToIndex(ExtraSettings.LauncherTriggerFileExecute)
        Me.ChoiceCombo7.SelectedIndex = Me.MouseButtonsToIndex(ExtraSettings.LauncherTriggerFileExplorer)
        Me.ChoiceCombo6.SelectedIndex = Me.MouseButtonsToIndex(ExtraSettings.LauncherTriggerFolderExtend)
        Me.ChoiceCombo5.SelectedIndex = Me.MouseButtonsToIndex(ExtraSettings.LauncherTriggerFolderExplorer)
        Me.ChoiceCombo4.SelectedIndex = Me.MouseButtonsToIndex(ExtraSettings.LauncherTriggerContextMenu)
        Me.ChoiceCombo3.SelectedIndex = Me.MouseButtonsToIndex(ExtraSettings.LauncherTriggerBackward)
        Me.ChoiceCombo11.SelectedIndex = Me.MouseButtonsToIndex(ExtraSettings.LauncherTriggerBlankVanish)
        Me.ChoiceCombo10.SelectedIndex = Me.MouseButtonsToIndex(ExtraSettings.LauncherTriggerBlankBackward)
        ' NumericUpDown.Value throws when the stored number is outside the control's Minimum and
        ' Maximum. The same holds for the other up-down controls below.
        Me.PreviewUpDown.Value = ExtraSettings.IconSize
        Me.TintTrackBar.Value = ExtraSettings.IconMargin
        Me.CaptionLabel34.Text = ExtraSettings.IconMargin
        Me.WidthTrackBar.Value = ExtraSettings.LayerSpanZ * 10
        Me.CaptionLabel33.Text = ExtraSettings.LayerSpanZ.ToString("F1")
        ' Perspective values use factor 20: a power of 0.75 sets 15.
        Me.GainTrackBar.Value = ExtraSettings.PerspectivePower * 20
        Me.CaptionLabel32.Text = ExtraSettings.PerspectivePower.ToString("F2")
        Me.OffsetTrackBar.Value = ExtraSettings.PerspectiveXRatio * 20
        Me.CaptionLabel31.Text = ExtraSettings.PerspectiveXRatio.ToString("F2")
        Me.ScaleTrackBar.Value = ExtraSettings.PerspectiveYRatio * 20
        Me.CaptionLabel30.Text = ExtraSettings.PerspectiveYRatio.ToString("F2")
        ' The bar holds a quarter of the fog density, and VB rounds the quotient to the nearest
        ' even integer. A density of 30 sets 8 (from 7.5), and a later scroll writes 32, so
        ' densities that are not multiples of 4 do not survive a scroll.
        Me.LimitTrackBar.Value = ExtraSettings.FogDensity / 4
        Me.CaptionLabel29.Text = ExtraSettings.FogDensity
        Me.CountUpDown.Value = ExtraSettings.RenderingDepth
        GraphicsUtil.StyleLabel(Me.PreviewLabel, ExtraSettings.SelectColor1)
        GraphicsUtil.StyleLabel(Me.ModeLabel, ExtraSettings.SelectColor2)
        Me.QualityUpDown.Value = ExtraSettings.BitmapThumbnailMaxSize
        Me.ValueSlider1.Value = ExtraSettings.AnimationEffectSpeedRate * 10
        ' Unlike the other labels this one uses the default number format, so 1.0 shows as "1" and
        ' 1.5 as "1.5".
        Me.CaptionLabel35.Text = ExtraSettings.AnimationEffectSpeedRate
        Me.OptionCheck3.Checked = ExtraSettings.ExtendFolderLayer
        GraphicsUtil.StyleLabel(Me.CaptionLabel22, ExtraSettings.ExtendFolderSymbolColor)
        Me.AutoSizeCheckBox.Checked = ExtraSettings.GridVisible
        ' Here and in the matching handlers, a combo index and an enum value are used
        ' interchangeably. Each Fill method's item order must therefore follow the numeric order
        ' of its enum, starting at 0.
        Me.ChoiceCombo9.SelectedIndex = CInt(ExtraSettings.ExtendFolderFileDeployOrder)
        GraphicsUtil.StyleLabel(Me.PathLabel, ExtraSettings.GridColor)
        Me.PrintLabel.Text = GraphicsUtil.DescribeFont(ExtraSettings.CaptionFont)
        GraphicsUtil.StyleLabel(Me.CopyrightLabel, ExtraSettings.CaptionBackColor)
        GraphicsUtil.StyleLabel(Me.VersionLabel, ExtraSettings.CaptionForeColor)
        Me.EncodingComboBox.SelectedIndex = CInt(ExtraSettings.CaptionDefaultType)
        Me.ConfirmCheckBox.Checked = ExtraSettings.TitleVisible
        Me.ExportLabel.Text = GraphicsUtil.DescribeFont(ExtraSettings.TitleFont)
        GraphicsUtil.StyleLabel(Me.RateLabel, ExtraSettings.TitleForeColor)
        Me.LayoutComboBox.SelectedIndex = CInt(ExtraSettings.TitleDirection)
        GraphicsUtil.StyleLabel(Me.HistoryLabel, ExtraSettings.TenkeyOddColor)
        GraphicsUtil.StyleLabel(Me.ColorLabel, ExtraSettings.TenkeyEvenColor)
        Me.ThemeComboBox.SelectedIndex = CInt(ExtraSettings.TenkeyGuidanceType)
        Me.LanguageLabel.Text = GraphicsUtil.DescribeFont(ExtraSettings.TenkeyFont)
        Me.PreserveCheckBox.Checked = ExtraSettings.CenterGuideVisible
        GraphicsUtil.StyleLabel(Me.ImportLabel, ExtraSettings.CenterGuideColor)
        Me.OptionCheck1.Checked = ExtraSettings.RadarVisible
        GraphicsUtil.StyleLabel(Me.CaptionLabel7, ExtraSettings.RadarBlipColor)
        GraphicsUtil.StyleLabel(Me.CaptionLabel5, ExtraSettings.RadarBackColor)
        GraphicsUtil.StyleLabel(Me.CaptionLabel3, ExtraSettings.RadarVisibleAreaColor)
        Me.ChoiceCombo1.SelectedIndex = CInt(ExtraSettings.RadarPosition)
        Me.NumericSpinner.Value = ExtraSettings.RadarWidth
        Me.OptionCheck2.Checked = ExtraSettings.GuidanceVisible
        Me.CaptionLabel14.Text = GraphicsUtil.DescribeFont(ExtraSettings.GuidanceFont)
        GraphicsUtil.StyleLabel(Me.CaptionLabel12, ExtraSettings.GuidanceForeColor)
        GraphicsUtil.StyleLabel(Me.CaptionLabel10, ExtraSettings.GuidanceBackColor)
        Me.ChoiceCombo2.SelectedIndex = CInt(ExtraSettings.GuidanceDirection)
        Me._loading = False
    End Sub

    ''' <summary>
    ''' Reports only whether the user pressed OK; the caller reads the chosen font from
    ''' FontPicker.Font. Color choice is turned off, so a picked font carries no color.
    ''' </summary>
    Private Function ChooseFont(ByVal e As Font) As Boolean
        Me.FontPicker.Font = e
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
    ''' Callers pass settings properties ByRef. VB copies the local back into the property when the
    ''' call returns, so on OK the property takes the picked color, and on Cancel its unchanged
    ''' value is written back.
    ''' </summary>
    Private Function ChooseColor(ByRef e As Color) As Boolean
        Me.ColorPicker.Color = e
        Me.ColorPicker.AnyColor = True
        If Me.ColorPicker.ShowDialog(Me.Parent) = Windows.Forms.DialogResult.OK Then
            e = Me.ColorPicker.Color
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Inverse of IndexToMouseButtons. Both must follow the item order of FillMouseButtonItems:
    ''' none, left, right, middle, X1 and X2 at indexes 0 to 5. Any other value, including combined
    ''' flags, maps to 0.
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
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' Index -1, which a combo reports when nothing is selected, maps to None, as does any index
    ''' above 5.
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
            Case Else
                Return Windows.Forms.MouseButtons.None
        End Select
    End Function

    ''' <summary>
    ''' The six items are positional, so reordering them breaks both MouseButtonsToIndex and
    ''' IndexToMouseButtons.
    ''' </summary>
    Private Sub FillMouseButtonItems(ByVal e As System.Windows.Forms.ComboBox)
        With e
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
    ''' The item index is cast to and from AppSettings.CaptionKind for EncodingComboBox.
    ''' </summary>
    Private Sub FillFileNameFormatItems(ByVal e As System.Windows.Forms.ComboBox)
        With e
            .Items.Clear()
            .Items.Add("ファイル名(拡張子付)")
            .Items.Add("ファイル名(拡張子無)")
            .Items.Add("フルパス")
        End With
    End Sub

    ''' <summary>
    ''' The item index is cast to and from AppSettings.TitlePlacement for LayoutComboBox.
    ''' </summary>
    Private Sub FillCornerItems(ByVal e As System.Windows.Forms.ComboBox)
        With e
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
    ''' The item index is cast to and from ShortcutLabel.HintState for ThemeComboBox.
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
    ''' The item index is cast to and from AppSettings.RadarAnchor for ChoiceCombo1. The eight items
    ''' go round clockwise.
    ''' </summary>
    Private Sub FillEightPositionItems(ByVal e As System.Windows.Forms.ComboBox)
        With e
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
    ''' The item index is cast to and from AppSettings.GuidancePlacement for ChoiceCombo2.
    ''' </summary>
    Private Sub FillSixPositionItems(ByVal e As System.Windows.Forms.ComboBox)
        With e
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
    Private Sub OnIntervalChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TintTrackBar.Scroll
        ExtraSettings.IconMargin = TintTrackBar.Value
        CaptionLabel34.Text = ExtraSettings.IconMargin
        RaiseChanged(False)
    End Sub

    'スクロールバーの値変更
    Private Sub OnRatioChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WidthTrackBar.Scroll
        ' The inverse of the load scaling: position 25 stores 2.5.
        ExtraSettings.LayerSpanZ = WidthTrackBar.Value / 10.0
        CaptionLabel33.Text = ExtraSettings.LayerSpanZ.ToString("F1")
        RaiseChanged(False)
    End Sub

    'スクロールバーの値変更
    Private Sub OnFactorChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GainTrackBar.Scroll
        ExtraSettings.PerspectivePower = GainTrackBar.Value / 20.0
        CaptionLabel32.Text = ExtraSettings.PerspectivePower.ToString("F2")
        RaiseChanged(False)
    End Sub

    'スクロールバーの値変更
    Private Sub OnSpeedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles VolumeTrackBar.Scroll
        ' Position 37 stores 0.74.
        ExtraSettings.BackgroundOpacity = VolumeTrackBar.Value / 50.0
        CaptionLabel26.Text = ExtraSettings.BackgroundOpacity.ToString("F2")
        RaiseChanged(False)
    End Sub

    'スクロールバーの値変更
    Private Sub OnWeightChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OffsetTrackBar.Scroll
        ' Raises ImmediateChange instead of ValueChanged; only this bar and the Y ratio bar do so.
        ExtraSettings.PerspectiveXRatio = OffsetTrackBar.Value / 20.0
        CaptionLabel31.Text = ExtraSettings.PerspectiveXRatio.ToString("F2")
        RaiseChanged(True)
    End Sub

    'スクロールバーの値変更
    Private Sub OnDensityChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScaleTrackBar.Scroll
        ExtraSettings.PerspectiveYRatio = ScaleTrackBar.Value / 20.0
        CaptionLabel30.Text = ExtraSettings.PerspectiveYRatio.ToString("F2")
        RaiseChanged(True)
    End Sub

    'スクロールバーの値変更
    Private Sub OnWidthChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DepthTrackBar.Scroll
        ExtraSettings.MouseMoveRateX = DepthTrackBar.Value / 10.0
        CaptionLabel25.Text = ExtraSettings.MouseMoveRateX.ToString("F1")
        RaiseChanged(False)
    End Sub

    'スクロールバーの値変更
    Private Sub OnHeightChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpeedTrackBar.Scroll
        ExtraSettings.MouseMoveRateY = SpeedTrackBar.Value / 10.0
        CaptionLabel24.Text = ExtraSettings.MouseMoveRateY.ToString("F1")
        RaiseChanged(False)
    End Sub

    'スクロールバーの値変更
    Private Sub OnScaleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValueSlider2.Scroll
        ExtraSettings.MouseWheelZoomRate = ValueSlider2.Value / 20.0
        CaptionLabel64.Text = ExtraSettings.MouseWheelZoomRate.ToString("F2")
        RaiseChanged(False)
    End Sub

    'チェック変更
    Private Sub OnInvertXChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LoopCheckBox.CheckedChanged
        If Me.LoopCheckBox.Checked Then
            ExtraSettings.MouseInvertX = AppSettings.InvertMode.Inverted
        Else
            ExtraSettings.MouseInvertX = AppSettings.InvertMode.Normal
        End If
        RaiseChanged(False)
    End Sub

    'チェック変更
    Private Sub OnInvertYChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WrapCheckBox.CheckedChanged
        If Me.WrapCheckBox.Checked Then
            ExtraSettings.MouseInvertY = AppSettings.InvertMode.Inverted
        Else
            ExtraSettings.MouseInvertY = AppSettings.InvertMode.Normal
        End If
        RaiseChanged(False)
    End Sub

    'チェック変更
    Private Sub OnInvertZChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SnapCheckBox.CheckedChanged
        If Me.SnapCheckBox.Checked Then
            ExtraSettings.MouseInvertWheel = AppSettings.InvertMode.Inverted
        Else
            ExtraSettings.MouseInvertWheel = AppSettings.InvertMode.Normal
        End If
        RaiseChanged(False)
    End Sub

    'チェック変更
    Private Sub OnUseDefaultChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ShowGridCheckBox.CheckedChanged
        ExtraSettings.MouseRestore = Me.ShowGridCheckBox.Checked
        RaiseChanged(False)
    End Sub

    'スクロールバーの値変更
    Private Sub OnMarginChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ContrastTrackBar.Scroll
        ExtraSettings.BackgroundSizeWidth = Me.ContrastTrackBar.Value / 10.0
        Me.CaptionLabel28.Text = ExtraSettings.BackgroundSizeWidth.ToString("F1")
        RaiseChanged(False)
    End Sub

    'スクロールバーの値変更
    Private Sub OnPaddingChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BrightnessTrackBar.Scroll
        ExtraSettings.BackgroundSizeHeight = Me.BrightnessTrackBar.Value / 10.0
        Me.CaptionLabel27.Text = ExtraSettings.BackgroundSizeHeight.ToString("F1")
        RaiseChanged(False)
    End Sub

    'ボタンクリック
    Private Sub PickAccentColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetButton.Click
        If ChooseColor(ExtraSettings.BackgroundColor) Then
            GraphicsUtil.StyleLabel(Me.TitleLabel, ExtraSettings.BackgroundColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub OnFirstButtonChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChoiceCombo8.SelectedIndexChanged
        ExtraSettings.LauncherTriggerFileExecute = Me.IndexToMouseButtons(Me.ChoiceCombo8.SelectedIndex)
        RaiseChanged(False)
    End Sub

    Private Sub OnSecondButtonChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChoiceCombo7.SelectedIndexChanged
        ExtraSettings.LauncherTriggerFileExplorer = Me.IndexToMouseButtons(Me.ChoiceCombo7.SelectedIndex)
        RaiseChanged(False)
    End Sub

    Private Sub OnThirdButtonChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChoiceCombo6.SelectedIndexChanged
        ExtraSettings.LauncherTriggerFolderExtend = Me.IndexToMouseButtons(Me.ChoiceCombo6.SelectedIndex)
        RaiseChanged(False)
    End Sub

    Private Sub OnFourthButtonChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChoiceCombo5.SelectedIndexChanged
        ExtraSettings.LauncherTriggerFolderExplorer = Me.IndexToMouseButtons(Me.ChoiceCombo5.SelectedIndex)
        RaiseChanged(False)
    End Sub

    Private Sub OnFifthButtonChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChoiceCombo4.SelectedIndexChanged
        ExtraSettings.LauncherTriggerContextMenu = Me.IndexToMouseButtons(Me.ChoiceCombo4.SelectedIndex)
        RaiseChanged(False)
    End Sub

    Private Sub OnSixthButtonChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChoiceCombo3.SelectedIndexChanged
        ExtraSettings.LauncherTriggerBackward = Me.IndexToMouseButtons(Me.ChoiceCombo3.SelectedIndex)
        RaiseChanged(False)
    End Sub

    Private Sub OnSeventhButtonChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChoiceCombo11.SelectedIndexChanged
        ExtraSettings.LauncherTriggerBlankVanish = Me.IndexToMouseButtons(Me.ChoiceCombo11.SelectedIndex)
        RaiseChanged(False)
    End Sub

    Private Sub OnEighthButtonChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChoiceCombo10.SelectedIndexChanged
        ExtraSettings.LauncherTriggerBlankBackward = Me.IndexToMouseButtons(Me.ChoiceCombo10.SelectedIndex)
        RaiseChanged(False)
    End Sub

    Private Sub OnDelayChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewUpDown.ValueChanged
        ' Returns without effect while ExtraSettings is Nothing, which would otherwise throw on
        ' the next line.
        If ExtraSettings Is Nothing Then Exit Sub
        ExtraSettings.IconSize = Convert.ToInt32(Me.PreviewUpDown.Value)
        RaiseChanged(False)
    End Sub

    Private Sub OnStepChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LimitTrackBar.Scroll
        ' The inverse of the load: position 8 stores 32.
        ExtraSettings.FogDensity = Me.LimitTrackBar.Value * 4
        Me.CaptionLabel29.Text = ExtraSettings.FogDensity
        RaiseChanged(False)
    End Sub

    Private Sub OnLimitChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountUpDown.ValueChanged
        If ExtraSettings Is Nothing Then Exit Sub
        ExtraSettings.RenderingDepth = Convert.ToInt32(Me.CountUpDown.Value)
        RaiseChanged(False)
    End Sub

    Private Sub PickBorderColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        If ChooseColor(ExtraSettings.SelectColor1) Then
            GraphicsUtil.StyleLabel(Me.PreviewLabel, ExtraSettings.SelectColor1)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickShadowColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        If ChooseColor(ExtraSettings.SelectColor2) Then
            GraphicsUtil.StyleLabel(Me.ModeLabel, ExtraSettings.SelectColor2)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub OnGapChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QualityUpDown.ValueChanged
        If ExtraSettings Is Nothing Then Exit Sub
        ExtraSettings.BitmapThumbnailMaxSize = Convert.ToInt32(Me.QualityUpDown.Value)
        RaiseChanged(False)
    End Sub

    'チェック変更
    Private Sub OnEnableHintChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionCheck3.CheckedChanged
        ExtraSettings.ExtendFolderLayer = Me.OptionCheck3.Checked
        RaiseChanged(False)
    End Sub

    Private Sub PickHighlightColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActionButton10.Click
        If ChooseColor(ExtraSettings.ExtendFolderSymbolColor) Then
            GraphicsUtil.StyleLabel(Me.CaptionLabel22, ExtraSettings.ExtendFolderSymbolColor)
            RaiseChanged(False)
        End If
    End Sub

    'チェック変更
    Private Sub OnRepeatChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoSizeCheckBox.CheckedChanged
        ExtraSettings.GridVisible = Me.AutoSizeCheckBox.Checked
        RaiseChanged(False)
    End Sub

    Private Sub PickBackgroundColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles BrowseButton.Click
        If ChooseColor(ExtraSettings.GridColor) Then
            GraphicsUtil.StyleLabel(Me.PathLabel, ExtraSettings.GridColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickMainFont(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        If ChooseFont(ExtraSettings.CaptionFont) Then
            ExtraSettings.CaptionFont = Me.FontPicker.Font
            Me.PrintLabel.Text = GraphicsUtil.DescribeFont(ExtraSettings.CaptionFont)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickTextColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        If ChooseColor(ExtraSettings.CaptionBackColor) Then
            GraphicsUtil.StyleLabel(Me.CopyrightLabel, ExtraSettings.CaptionBackColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickSecondaryColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpButton.Click
        If ChooseColor(ExtraSettings.CaptionForeColor) Then
            GraphicsUtil.StyleLabel(Me.VersionLabel, ExtraSettings.CaptionForeColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub OnFileNameFormatChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EncodingComboBox.SelectedIndexChanged
        ExtraSettings.CaptionDefaultType = CType(Me.EncodingComboBox.SelectedIndex, AppSettings.CaptionKind)
        RaiseChanged(False)
    End Sub

    'チェック変更
    Private Sub OnShowIconChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConfirmCheckBox.CheckedChanged
        ExtraSettings.TitleVisible = Me.ConfirmCheckBox.Checked
        RaiseChanged(False)
    End Sub

    Private Sub PickSecondaryFont(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportButton.Click
        If ChooseFont(ExtraSettings.TitleFont) Then
            ExtraSettings.TitleFont = Me.FontPicker.Font
            Me.ExportLabel.Text = GraphicsUtil.DescribeFont(ExtraSettings.TitleFont)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickIconColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshButton.Click
        If ChooseColor(ExtraSettings.TitleForeColor) Then
            GraphicsUtil.StyleLabel(Me.RateLabel, ExtraSettings.TitleForeColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub OnCornerChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LayoutComboBox.SelectedIndexChanged
        ExtraSettings.TitleDirection = CType(Me.LayoutComboBox.SelectedIndex, AppSettings.TitlePlacement)
        RaiseChanged(False)
    End Sub

    Private Sub PickFrameColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles UndoButton.Click
        If ChooseColor(ExtraSettings.TenkeyOddColor) Then
            GraphicsUtil.StyleLabel(Me.HistoryLabel, ExtraSettings.TenkeyOddColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickGridColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles FontButton.Click
        If ChooseColor(ExtraSettings.TenkeyEvenColor) Then
            GraphicsUtil.StyleLabel(Me.ColorLabel, ExtraSettings.TenkeyEvenColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub OnKeyPatternChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThemeComboBox.SelectedIndexChanged
        ExtraSettings.TenkeyGuidanceType = CType(Me.ThemeComboBox.SelectedIndex, ShortcutLabel.HintState)
        RaiseChanged(False)
    End Sub

    Private Sub PickTitleFont(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenButton.Click
        If ChooseFont(ExtraSettings.TenkeyFont) Then
            ExtraSettings.TenkeyFont = Me.FontPicker.Font
            Me.LanguageLabel.Text = GraphicsUtil.DescribeFont(ExtraSettings.TenkeyFont)
            RaiseChanged(False)
        End If
    End Sub

    'チェック変更
    Private Sub OnAntialiasChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PreserveCheckBox.CheckedChanged
        ExtraSettings.CenterGuideVisible = Me.PreserveCheckBox.Checked
        RaiseChanged(False)
    End Sub

    Private Sub PickShadeColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImportButton.Click
        If ChooseColor(ExtraSettings.CenterGuideColor) Then
            GraphicsUtil.StyleLabel(Me.ImportLabel, ExtraSettings.CenterGuideColor)
            RaiseChanged(False)
        End If
    End Sub

    'チェック変更
    Private Sub OnSmoothChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionCheck1.CheckedChanged
        ExtraSettings.RadarVisible = Me.OptionCheck1.Checked
        RaiseChanged(False)
    End Sub

    Private Sub PickLineColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActionButton3.Click
        If ChooseColor(ExtraSettings.RadarBlipColor) Then
            GraphicsUtil.StyleLabel(Me.CaptionLabel7, ExtraSettings.RadarBlipColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickFillColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActionButton2.Click
        If ChooseColor(ExtraSettings.RadarBackColor) Then
            GraphicsUtil.StyleLabel(Me.CaptionLabel5, ExtraSettings.RadarBackColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickOutlineColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActionButton1.Click
        If ChooseColor(ExtraSettings.RadarVisibleAreaColor) Then
            GraphicsUtil.StyleLabel(Me.CaptionLabel3, ExtraSettings.RadarVisibleAreaColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub OnPositionLayoutChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChoiceCombo1.SelectedIndexChanged
        ExtraSettings.RadarPosition = CType(Me.ChoiceCombo1.SelectedIndex, AppSettings.RadarAnchor)
        RaiseChanged(False)
    End Sub

    Private Sub OnOffsetChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericSpinner.ValueChanged
        If ExtraSettings Is Nothing Then Exit Sub
        ExtraSettings.RadarWidth = Convert.ToInt32(Me.NumericSpinner.Value)
        RaiseChanged(False)
    End Sub

    'チェック変更
    Private Sub OnCompactChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionCheck2.CheckedChanged
        ExtraSettings.GuidanceVisible = Me.OptionCheck2.Checked
        RaiseChanged(False)
    End Sub

    Private Sub PickStatusFont(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActionButton6.Click
        If ChooseFont(ExtraSettings.GuidanceFont) Then
            ExtraSettings.GuidanceFont = Me.FontPicker.Font
            Me.CaptionLabel14.Text = GraphicsUtil.DescribeFont(ExtraSettings.GuidanceFont)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickAltColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActionButton5.Click
        If ChooseColor(ExtraSettings.GuidanceForeColor) Then
            GraphicsUtil.StyleLabel(Me.CaptionLabel12, ExtraSettings.GuidanceForeColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub PickCaptionColor(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActionButton4.Click
        If ChooseColor(ExtraSettings.GuidanceBackColor) Then
            GraphicsUtil.StyleLabel(Me.CaptionLabel10, ExtraSettings.GuidanceBackColor)
            RaiseChanged(False)
        End If
    End Sub

    Private Sub OnPositionPatternChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChoiceCombo2.SelectedIndexChanged
        ExtraSettings.GuidanceDirection = CType(Me.ChoiceCombo2.SelectedIndex, AppSettings.GuidancePlacement)
        RaiseChanged(False)
    End Sub

#Region "表示"
    'dialogを表示
    Public Sub ShowModal(ByVal e As Form)
        ' The snapshot has to be taken before the dialog opens, because every control handler
        ' writes into ExtraSettings at once for preview. _displaySettings is assigned only here,
        ' so closing can restore the old values only when the form is opened through this method.
        Me.TakeSnapshot()
        ' Discard is the default, so every way of closing except ConfirmButton goes through the
        ' restore path in HandleFormClosing.
        Me._closeMode = CloseMode.Discard
        ' Cleared on each opening, so the close prompt reflects only edits made while this dialog
        ' is showing.
        Me._hasPendingChanges = False
        Me.ShowDialog(e)
    End Sub
#End Region

#Region "数値保存"
    '数値保存
    Private Sub TakeSnapshot()
        ' This copy is what ApplyAndClose and HandleFormClosing pass to CopyFrom.
        Me._displaySettings = ExtraSettings.Clone
    End Sub
#End Region

    ''' <summary>
    ''' Copies the snapshot back over the live settings, undoing every edit previewed since
    ''' ShowModal. ValueChanged is raised so listeners pick up the restored values. Close then runs
    ''' HandleFormClosing in Discard mode, which still shows the prompt when changes are pending.
    ''' </summary>
    Private Sub ApplyAndClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActionButton7.Click
        ExtraSettings.CopyFrom(Me._displaySettings)
        If Me._hasPendingChanges = True Then
            RaiseChanged(False)
        End If
        Me.Close()
    End Sub

    '初期化
    Private Sub ResetToDefaults(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActionButton9.Click
        ' Button2 (Cancel) is the default, so Enter leaves the settings unchanged.
        If MessageBox.Show("全体設定をインストール時の状態に戻しますか？", "全体設定値の復元確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel Then Exit Sub
        ' Only ExtraSettings changes here; the snapshot is untouched, so closing in Discard mode
        ' still restores the values from before the dialog opened. The controls then show the
        ' defaults.
        ExtraSettings.ApplyGeneralDefaults()
        Me.LoadSettingsIntoControls()
        RaiseChanged(False)
    End Sub

    ''' <summary>
    ''' Confirm makes HandleFormClosing skip both the prompt and the snapshot restore, and that is
    ''' what keeps the edits.
    ''' </summary>
    Private Sub ConfirmAndClose(ByVal sender As Object, ByVal e As System.EventArgs) Handles ActionButton8.Click
        Me._closeMode = CloseMode.Confirm
        Me.Close()
    End Sub

#Region "変更、通知"
    ''' <summary>
    ''' True raises ImmediateChange, which only the two perspective ratio bars use; every other edit
    ''' raises ValueChanged. During a load nothing is raised and the pending flag stays as it was,
    ''' so filling the controls never counts as an edit.
    ''' </summary>
    Private Sub RaiseChanged(ByVal e As Boolean)
        If Me._loading = True Then Exit Sub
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
    ''' Edits are already live in ExtraSettings, so closing decides whether they stay. In Discard
    ''' mode the snapshot is copied back and CloseRequested is raised, unless the user cancels the
    ''' prompt. In Confirm mode the edited values stay and nothing is raised.
    ''' </summary>
    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When the owner form closes the dialog, neither the prompt nor the restore runs, so any
        ' edits remain in ExtraSettings.
        If e.CloseReason = CloseReason.FormOwnerClosing Then Exit Sub
        If Me._closeMode = CloseMode.Discard Then
            ' Button2 (Cancel) is the default, so Enter keeps the dialog open. With no pending
            ' changes the snapshot is restored without asking.
            If (Me._hasPendingChanges = True AndAlso MessageBox.Show("全体設定を取り消しますか？", "全体設定取り消し確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Cancel) Then
                e.Cancel = True
            Else
                ExtraSettings.CopyFrom(Me._displaySettings)
                RaiseEvent CloseRequested()
            End If
        End If
    End Sub
#End Region

    Private Sub OnTimeoutChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValueSlider1.Scroll
        ExtraSettings.AnimationEffectSpeedRate = ValueSlider1.Value / 10.0
        CaptionLabel35.Text = ExtraSettings.AnimationEffectSpeedRate
        RaiseChanged(False)
    End Sub

    Private Sub OnViewModeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChoiceCombo9.SelectedIndexChanged
        ExtraSettings.ExtendFolderFileDeployOrder = CType(ChoiceCombo9.SelectedIndex, AppSettings.DeployOrder)
        RaiseChanged(False)
    End Sub

    'チェック変更
    Private Sub OnShowClockChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnableCheckBox.CheckedChanged
        ExtraSettings.UseScreenshot = EnableCheckBox.Checked
        RaiseChanged(False)
    End Sub

#Region "壁紙ファイルを開く"
    Private Sub PickWallpaperFile(ByVal sender As Object, ByVal e As System.EventArgs) Handles ApplyButton.Click
        Me.FilePicker.FileName = ExtraSettings.PictureFileName
        ' VB compares Nothing as equal to "", so a null name also skips setting InitialDirectory.
        If ExtraSettings.PictureFileName <> "" Then Me.FilePicker.InitialDirectory = System.IO.Path.GetDirectoryName(ExtraSettings.PictureFileName)
        Me.FilePicker.ReadOnlyChecked = False
        Me.FilePicker.ShowHelp = False
        Me.FilePicker.ShowReadOnly = False
        Me.FilePicker.Title = "壁紙ファイルの指定"
        If Me.FilePicker.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' The pending flag is set directly rather than through RaiseChanged, so neither
            ' ValueChanged nor ImmediateChange is raised; listeners get CloseRequested instead.
            Me._hasPendingChanges = True
            ExtraSettings.PictureFileName = Me.FilePicker.FileName
            NameTextBox.Text = ExtraSettings.PictureFileName
            RaiseEvent CloseRequested()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Validated runs once the text box loses focus and passes validation, not on each keystroke.
    ''' Assigning Text in LoadSettingsIntoControls does not trigger it.
    ''' </summary>
    Private Sub OnWallpaperPathEdited(ByVal sender As Object, ByVal e As System.EventArgs) Handles NameTextBox.Validated
        ' The text is stored before the check, so a path that does not exist still ends up in the
        ' settings. In that case only a message is shown, and the event and the pending flag are
        ' withheld.
        ExtraSettings.PictureFileName = NameTextBox.Text
        If ExtraSettings.PictureFileName = "" Then
            ' An empty path raises CloseRequested without marking a pending change, so clearing
            ' the field alone does not bring up the close prompt.
            RaiseEvent CloseRequested()
        ElseIf System.IO.File.Exists(ExtraSettings.PictureFileName) = False Then
            System.Windows.Forms.MessageBox.Show("ファイルが見つかりません")
        Else
            Me._hasPendingChanges = True
            RaiseEvent CloseRequested()
        End If
    End Sub

    'チェック変更
    Private Sub OnShowGridChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionCheck4.CheckedChanged
        ExtraSettings.KeepLastLayer = OptionCheck4.Checked
        RaiseChanged(False)
    End Sub

End Class
