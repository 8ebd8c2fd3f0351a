''' <summary>
''' Modal dialog that edits the default settings for gate, text and file chips directly on a shared
''' AppSettings object, and reverts them unless the dialog is confirmed. Settings must be assigned
''' before ShowFor is called. ShowFor clones the settings as a backup, fills and loads the controls,
''' then shows the dialog modally. Each control handler writes its value straight into the settings
''' and calls CheckChange, which records an edit only after loading has finished. On closing, any
''' outcome other than OK asks for confirmation when edits exist and then copies the chip settings
''' back from the backup; OK keeps the edits already written.
''' </summary>
Public Class TipDefaultForm
#Region "依存するコンポーネント"
    Private Enum DialogOutcome
        Cancel
        Ok
    End Enum

#End Region

#Region "関連"
    ''' <summary>
    ''' Set by CheckChange when the user edits something. FormClosing asks before reverting only
    ''' when it is True, and ShowFor clears it for each showing.
    ''' </summary>
    Private Close_Called As Boolean = False
    ''' <summary>
    ''' The settings being edited. Handlers write into this same object, so edits are live for
    ''' whoever holds it, and it must be assigned through Settings before ShowFor.
    ''' </summary>
    Private MySetting As AppSettings
    ''' <summary>
    ''' Read in FormClosing to decide whether edits are kept (Ok) or reverted (Cancel).
    ''' </summary>
    Private _EndStatus As DialogOutcome
    ''' <summary>
    ''' Clone taken by BackupThis when the dialog opens; FormClosing copies its chip settings back
    ''' to undo edits.
    ''' </summary>
    Private PreSettings As AppSettings
    ''' <summary>
    ''' Despite its name, this is False only while LoadSettings fills the controls, so the change
    ''' events that loading raises are not counted as user edits.
    ''' </summary>
    Private FirstInitialize As Boolean = True

#End Region
#Region "定型"
    ''' <summary>フォントの設定を反映</summary>
    Private Function FontCall(ByVal Font As Font) As Boolean
        ' Returns True only on OK. The chosen font is left in FontDialog1.Font for the caller to
        ' read, since this method writes nothing back.
        FontDialog1.Font = Font
        FontDialog1.ShowColor = False
        FontDialog1.ShowHelp = False
        FontDialog1.ShowApply = False
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>色の設定を反映</summary>
    Private Function ColorCall(ByRef CurrentColor As Color) As Boolean
        ' CurrentColor is ByRef, so when a settings property is passed, Visual Basic copies the
        ' variable back into that property after the call: the chosen color on OK, otherwise the
        ' unchanged one.
        ColorDialog1.Color = CurrentColor

        'どんな色でもOk
        ColorDialog1.AnyColor = True
        '親フォームを親に持たせる
        If ColorDialog1.ShowDialog(Me.Parent) = DialogResult.OK Then
            CurrentColor = ColorDialog1.Color
            Return True
        End If

        Return False
    End Function

#Region "コンボボックスの放りこみ"

    ''' <summary>
    ''' The item index is cast straight to AppSettings.GateFigure in the gate figure handler, so
    ''' this order must match that enum's numeric values.
    ''' </summary>
    Private Sub FillPolygonMembers(ByVal SenderCombo As ComboBox)
        SenderCombo.Items.Clear()
        SenderCombo.Items.Add("三角形")
        SenderCombo.Items.Add("四角形")
        SenderCombo.Items.Add("五角形")
        SenderCombo.Items.Add("六角形")
        SenderCombo.Items.Add("八角形")
        SenderCombo.Items.Add("十角形")
        SenderCombo.Items.Add("十二角形")
        SenderCombo.Items.Add("円")
    End Sub

    ''' <summary>
    ''' The item index is cast straight to AppSettings.CreateDirection, so this order must match
    ''' that enum's values.
    ''' </summary>
    Private Sub FillCadinalDirectionMembers(ByVal SenderCombo As ComboBox)
        SenderCombo.Items.Clear()
        SenderCombo.Items.Add("Top")
        SenderCombo.Items.Add("Right")
        SenderCombo.Items.Add("Bottom")
        SenderCombo.Items.Add("Left")
    End Sub

    ''' <summary>
    ''' The item index is cast straight to AppSettings.CaptionKind, so this order must match that
    ''' enum's values.
    ''' </summary>
    Private Sub FillInitTextMembers(ByVal SenderCombo As ComboBox)
        SenderCombo.Items.Clear()
        SenderCombo.Items.Add("ファイル名（拡張子のみ）")
        SenderCombo.Items.Add("ファイル名（拡張子無し）")
        SenderCombo.Items.Add("フルパス")
    End Sub

    ''' <summary>
    ''' The item index is cast straight to TextOverlay.AnchorPosition, so this order must match that
    ''' enum's values.
    ''' </summary>
    Private Sub FillTextAlignMembers(ByVal SenderCombo As ComboBox)
        SenderCombo.Items.Clear()
        SenderCombo.Items.Add("BottonLeft")
        SenderCombo.Items.Add("BottomCenter")
        SenderCombo.Items.Add("BottonRight")
        SenderCombo.Items.Add("MiddleLeft")
        SenderCombo.Items.Add("MiddleCenter")
        SenderCombo.Items.Add("MiddleRight")
        SenderCombo.Items.Add("TopLeft")
        SenderCombo.Items.Add("TopCenter")
        SenderCombo.Items.Add("TopRight")
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Pushes the current settings into the controls. Setting the indexes raises the change
    ''' handlers, which write into MySetting but record no edit while FirstInitialize is False.
    ''' </summary>
    Public Sub LoadSettings()
        FirstInitialize = False

        '型枠を作製
        FillPolygonMembers(GateFigureComboBox)
        FillCadinalDirectionMembers(TextTipDefaultCreateDirectionComboBox)
        FillInitTextMembers(TextTipDefaultCreateTextKindComboBox)
        FillTextAlignMembers(TextTipDefaultAlignComboBox)

        TextTipDefaultCreateCheckBox.Checked = MySetting.TextChipDefaultCreate
        TextTipDefaultCreateDirectionComboBox.SelectedIndex = MySetting.TextChipDefaultCreateDirection
        ' Sizes count from 1 and indexes from 0: a width of 3 selects index 2, and the size
        ' handlers add the 1 back.
        TextTipDefaultCreateSizeXPieceCombo.SelectedIndex = MySetting.TextChipDefaultCreateSize.Width - 1
        TextTipDefaultCreateSizeYPieceCombo.SelectedIndex = MySetting.TextChipDefaultCreateSize.Height - 1

        TextTipDefaultCreateTextKindComboBox.SelectedIndex = MySetting.TextChipDefaultCreateTextType
        TextTipDefaultAlignComboBox.SelectedIndex = MySetting.TextChipDefaultCreateAlign

        '色をセット
        CaptionFontLabel.Text = GraphicsUtil.DescribeFont(MySetting.TextChipDefaultFont)

        CaptionBackColorLabel.Text = GraphicsUtil.GetColorName(MySetting.TextChipDefaultBackColor)
        GraphicsUtil.StyleLabel(CaptionBackColorLabel, MySetting.TextChipDefaultBackColor)

        CaptionForeColorLabel.Text = GraphicsUtil.GetColorName(MySetting.TextChipDefaultForeColor)
        GraphicsUtil.StyleLabel(CaptionForeColorLabel, MySetting.TextChipDefaultForeColor)

        GateColorLabel.Text = GraphicsUtil.GetColorName(MySetting.GateChipDefaultColor)
        GraphicsUtil.StyleLabel(GateColorLabel, MySetting.GateChipDefaultColor)

        GateFigureComboBox.SelectedIndex = MySetting.GateChipDefaultFigure

        ' From here on, CheckChange treats control changes as user edits.
        FirstInitialize = True
    End Sub

    Public Sub ShowFor(ByVal ParentForm As Form)
        ' The backup is taken before loading so that Cancel returns to the state held when the
        ' dialog opened.
        BackupThis()
        LoadSettings()

        ' The three groups share one spot, and TipSelectList decides which one is visible.
        GateTipGroup.Location = FileTipGroup.Location
        TextTipGroup.Location = FileTipGroup.Location

        ' Index 0 is the gate group in the selection handler.
        TipSelectList.SelectedIndex = 0
        ' Starts as Cancel so closing by any route other than OK reverts the changes, and with no
        ' edit yet, so the close prompt counts only this showing's edits.
        _EndStatus = DialogOutcome.Cancel
        Close_Called = False
        ' Blocks until the dialog closes, by which time FormClosing has kept or reverted the
        ' edits.
        ShowDialog(ParentForm)
    End Sub

    ''' <summary>現状の設定を表す</summary>
    Public Property Settings() As AppSettings
        Get
            Return MySetting
        End Get
        Set(ByVal value As AppSettings)
            MySetting = value
        End Set
    End Property

    Private Sub BackupThis()
        ' A Nothing MySetting throws here, which is why Settings has to be assigned first.
        PreSettings = CType(MySetting.Clone(), AppSettings)
    End Sub

    Private Sub RestoreDefaultsButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RestoreDefaultButton.Click
        ' Button2 (Cancel) is the default button, so pressing Enter does not reset. A reset done
        ' here is still undone by cancelling the dialog, through the backup.
        If MessageBox.Show("既定値の設定をインストール時の状態に戻しますか？", "既定値の設定値の復元確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        MySetting.ApplyChipDefaults()
        ' The controls show the defaults, and the reset counts as an edit for the close prompt.
        LoadSettings()
        CheckChange()
    End Sub

    Private Sub CancelCloseButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelCloseButton.Click
        ' FormClosing restores the settings once the close prompt is answered; a prompt answered
        ' with Cancel keeps the dialog and its edits.
        _EndStatus = DialogOutcome.Cancel
        Close()
    End Sub

    Private Sub OKButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' Ok makes FormClosing skip the restore, keeping the edits already written into MySetting.
        _EndStatus = DialogOutcome.Ok
        Close()
    End Sub

    Private Sub TipSelectList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TipSelectList.SelectedIndexChanged
        ' Indexes 0, 1 and 2 show the gate, text and file groups. Any other index, such as -1 with
        ' nothing selected, leaves visibility as it is.
        Select Case TipSelectList.SelectedIndex
            Case 0
                GateTipGroup.Visible = True
                TextTipGroup.Visible = False
                FileTipGroup.Visible = False
            Case 1
                GateTipGroup.Visible = False
                TextTipGroup.Visible = True
                FileTipGroup.Visible = False
            Case 2
                GateTipGroup.Visible = False
                TextTipGroup.Visible = False
                FileTipGroup.Visible = True
        End Select
    End Sub

    Private Sub TipDefaultForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Reached by the cancel button and by any other close, such as the window's close box;
        ' only Ok skips this branch.
        If _EndStatus = DialogOutcome.Cancel Then

            ' The prompt appears only when an edit was recorded; without edits the revert happens
            ' silently.
            If Close_Called AndAlso MessageBox.Show("既定の設定を取り消しますか？", "既定の設定取り消し確認", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            End If

            ' Undoes the live edits, including a restore to defaults, for whatever CopyChipsFrom
            ' takes from the backup.
            MySetting.CopyChipsFrom(PreSettings)
        End If
    End Sub

    'Check
    Private Sub CheckChange()
        ' Ignores changes raised while LoadSettings sets the controls.
        If Not FirstInitialize Then Exit Sub
        Close_Called = True
    End Sub

    Private Sub TextTipDefaultCreateCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextTipDefaultCreateCheckBox.CheckedChanged
        MySetting.TextChipDefaultCreate = TextTipDefaultCreateCheckBox.Checked
        CheckChange()
    End Sub

    Private Sub TextTipDefaultCreateDirectionComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextTipDefaultCreateDirectionComboBox.SelectedIndexChanged
        MySetting.TextChipDefaultCreateDirection = CType(TextTipDefaultCreateDirectionComboBox.SelectedIndex, AppSettings.CreateDirection)
        CheckChange()
    End Sub

    Private Sub TextTipDefaultCreateSizeXPieceCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextTipDefaultCreateSizeXPieceCombo.SelectedIndexChanged
        ' Width changes and the current height is kept. For example, index 4 gives width 5.
        MySetting.TextChipDefaultCreateSize = New Size(TextTipDefaultCreateSizeXPieceCombo.SelectedIndex + 1, MySetting.TextChipDefaultCreateSize.Height)
        CheckChange()
    End Sub

    Private Sub TextTipDefaultCreateSizeYPieceCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextTipDefaultCreateSizeYPieceCombo.SelectedIndexChanged
        ' Height changes and the current width is kept; index 0 gives height 1.
        MySetting.TextChipDefaultCreateSize = New Size(MySetting.TextChipDefaultCreateSize.Width, TextTipDefaultCreateSizeYPieceCombo.SelectedIndex + 1)
        CheckChange()
    End Sub

    Private Sub TextTipDefaultCreateTextKindComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextTipDefaultCreateTextKindComboBox.SelectedIndexChanged
        MySetting.TextChipDefaultCreateTextType = CType(TextTipDefaultCreateTextKindComboBox.SelectedIndex, AppSettings.CaptionKind)
        CheckChange()
    End Sub


    Private Sub TextTipDefaultAlignComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextTipDefaultAlignComboBox.SelectedIndexChanged
        MySetting.TextChipDefaultCreateAlign = CType(TextTipDefaultAlignComboBox.SelectedIndex, TextOverlay.AnchorPosition)
        CheckChange()
    End Sub

    Private Sub CaptionFontButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaptionFontButton.Click
        If FontCall(MySetting.TextChipDefaultFont) Then
            ' FontCall writes nothing back, so the dialog's font is copied here and the label is
            ' refreshed.
            MySetting.TextChipDefaultFont = FontDialog1.Font
            CaptionFontLabel.Text = GraphicsUtil.DescribeFont(MySetting.TextChipDefaultFont)
            CheckChange()
        End If
    End Sub

    Private Sub CaptionBackColorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaptionBackColorButton.Click
        If ColorCall(MySetting.TextChipDefaultBackColor) Then
            ' The color was already written back through ColorCall's ByRef parameter, so only the
            ' label style needs refreshing.
            GraphicsUtil.StyleLabel(CaptionBackColorLabel, MySetting.TextChipDefaultBackColor)
            CheckChange()
        End If
    End Sub

    Private Sub CaptionForeColorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaptionForeColorButton.Click
        If ColorCall(MySetting.TextChipDefaultForeColor) Then
            GraphicsUtil.StyleLabel(CaptionForeColorLabel, MySetting.TextChipDefaultForeColor)
            CheckChange()
        End If
    End Sub

    'figure

    Private Sub GateFigureComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GateFigureComboBox.SelectedIndexChanged
        ' The index is stored as the gate figure, so it depends on the item order set in
        ' FillPolygonMembers.
        MySetting.GateChipDefaultFigure = CType(GateFigureComboBox.SelectedIndex, AppSettings.GateFigure)
        CheckChange()
    End Sub

    Private Sub GateColorCall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GateColorCall.Click
        ' Same ByRef write-back as the caption colors, here for the gate color.
        If ColorCall(MySetting.GateChipDefaultColor) Then
            GraphicsUtil.StyleLabel(GateColorLabel, MySetting.GateChipDefaultColor)
            CheckChange()
        End If
    End Sub

End Class
