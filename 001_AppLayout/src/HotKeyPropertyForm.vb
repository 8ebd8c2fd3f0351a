' Property panel that shows and edits one ShortcutLabel entry of the current item. PrepareLayout
' copies the item's title and the entry's trigger, IsDoubled flag and location into the controls,
' and the control handlers write user changes back. The hot-key combo box is filled in a fixed
' order that GetIndexFromTrigger and GetTriggerFromIndex mirror, so the three must stay in step.
' Trigger changes, start-position view requests and mode toggles are raised as events for the
' owner to act on, while title and IsDoubled edits are written directly and reported through the
' base OnChanged.
Imports System.ComponentModel

Public Class HotKeyPropertyForm
    Inherits ItemSelectorControl
    Private _currentEntry As ShortcutLabel '選択対象のレイヤー
    ''' <summary>
    ''' Set only while PrepareLayout runs; the combo box and ten-key check box handlers return early
    ''' while it is True, so filling the controls from code is not treated as a user edit.
    ''' </summary>
    Private isUpdating As Boolean = False 'プロパティ編集中か否か

    'レイヤーの設定
    Public Property CurrentEntry As ShortcutLabel
        Get
            Return _currentEntry
        End Get
        Set(value As ShortcutLabel)
            _currentEntry = value
        End Set
    End Property

    Public Delegate Sub TriggerChangedHandler(ByVal newTrigger As AppSettings.ShapeKind)
    Public Delegate Sub ViewStartPositionHandler()
    Public Delegate Sub ModeChangedHandler(ByVal mode As Boolean)

    Public Event TriggerChanged As TriggerChangedHandler 'ホットキーの設定
    Public Event ViewStartPositionRequested As ViewStartPositionHandler '初期表示位置ボタン押下
    Public Event ModeChanged As ModeChangedHandler '初期表示位置選択チェックボタン押下

    Public Property IsStartPositionSelectMode As Boolean
        Get
            ' Backed directly by the check box, so setting this from code fires
            ' StartPositionCheckBox_CheckedChanged, which toggles the instruction label and raises
            ' ModeChanged.
            Return StartPositionCheckBox.Checked
        End Get
        Set(value As Boolean)
            StartPositionCheckBox.Checked = value
        End Set
    End Property

    '各コントロールの表示を現在のレイヤーに基づいて更新
    Public Overrides Sub PrepareLayout()
        ' The Finally resets isUpdating even if a property access throws; otherwise every later
        ' edit in the combo box and ten-key check box would be ignored.
        Try
            isUpdating = True
            ' The title comes from CurrentItem before the entry check, so it is shown even when no
            ' entry is selected.
            NameTextBox.Text = CurrentItem.Title

            If (Me.CurrentEntry Is Nothing) Then
                'レイヤーの選択がないとき
                HotKeyComboBox.SelectedIndex = -1

                StartPositionValueLabel.Text = "" '初期表示位置
                TenkeyVisibleCheckBox.Checked = False
                StartPositionCheckBox.Enabled = False
                ViewStartPositionButton.Enabled = False
            Else
                'レイヤーの選択があるとき
                HotKeyComboBox.SelectedIndex = CInt(Me.GetIndexFromTrigger(Me.CurrentEntry.Trigger))

                TenkeyVisibleCheckBox.Checked = Me.CurrentEntry.IsDoubled

                StartPositionCheckBox.Enabled = True

                ' A start position counts as set only when the item has a node at the entry's
                ' location; otherwise the view button is disabled and the label shows the
                ' not-selected text.
                If CBool(CurrentItem.HasNodeAt(Me.CurrentEntry.Location.X, Me.CurrentEntry.Location.Y)) Then
                    ViewStartPositionButton.Enabled = True
                    StartPositionValueLabel.Text = GraphicsUtil.FormatCoordinates(Me.CurrentEntry.Location.X, Me.CurrentEntry.Location.Y)
                Else
                    ViewStartPositionButton.Enabled = False
                    StartPositionValueLabel.Text = "選択されていません"
                End If

                TenkeyVisibleCheckBox.Enabled = True
            End If

        Finally
            isUpdating = False
        End Try
    End Sub

    ''' <summary>
    ''' Maps a trigger to its combo box position in the order of InitializeHotKeyComboBox, e.g.
    ''' PauseDouble gives 8. Any unlisted kind falls back to 12, the last item. The result is boxed,
    ''' so PrepareLayout converts it with CInt.
    ''' </summary>
    Private Function GetIndexFromTrigger(ByVal trigger As AppSettings.ShapeKind) As Object
        Select Case (trigger)
            Case AppSettings.ShapeKind.XButton1
                Return 0
            Case AppSettings.ShapeKind.XButton2
                Return 1
            Case AppSettings.ShapeKind.MiddleButton
                Return 2
            Case AppSettings.ShapeKind.AltDouble
                Return 3
            Case AppSettings.ShapeKind.CtrlDouble
                Return 4
            Case AppSettings.ShapeKind.InsertDouble
                Return 5
            Case AppSettings.ShapeKind.NumLockDouble
                Return 6
            Case AppSettings.ShapeKind.Pause
                Return 7
            Case AppSettings.ShapeKind.PauseDouble
                Return 8
            Case AppSettings.ShapeKind.ScrollLockDouble
                Return 9
            Case AppSettings.ShapeKind.ShiftDouble
                Return 10
            Case AppSettings.ShapeKind.WheelUpDownUp
                Return 11
            Case AppSettings.ShapeKind.WheelDownUpDown
                Return 12
            Case Else
                Return 12
        End Select
    End Function

    ''' <summary>
    ''' Inverse of GetIndexFromTrigger for indexes 0 to 12, so PauseDouble round-trips through 8.
    ''' Any other index, including -1 when nothing is selected, yields ShiftDouble.
    ''' </summary>
    Private Function GetTriggerFromIndex(ByVal index As Integer) As AppSettings.ShapeKind
        Select Case (index)
            Case 0
                Return AppSettings.ShapeKind.XButton1
            Case 1
                Return AppSettings.ShapeKind.XButton2
            Case 2
                Return AppSettings.ShapeKind.MiddleButton
            Case 3
                Return AppSettings.ShapeKind.AltDouble
            Case 4
                Return AppSettings.ShapeKind.CtrlDouble
            Case 5
                Return AppSettings.ShapeKind.InsertDouble
            Case 6
                Return AppSettings.ShapeKind.NumLockDouble
            Case 7
                Return AppSettings.ShapeKind.Pause
            Case 8
                Return AppSettings.ShapeKind.PauseDouble
            Case 9
                Return AppSettings.ShapeKind.ScrollLockDouble
            Case 10
                Return AppSettings.ShapeKind.ShiftDouble
            Case 11
                Return AppSettings.ShapeKind.WheelUpDownUp
            Case 12
                Return AppSettings.ShapeKind.WheelDownUpDown
            Case Else
                Return AppSettings.ShapeKind.ShiftDouble
        End Select
    End Function

    Public Sub New()
        ' InitializeComponent must run first because it creates HotKeyComboBox, which is filled
        ' next.
        Call Me.InitializeComponent()

        'ホットキーのコンボボックスを初期化
        Call Me.InitializeHotKeyComboBox()
    End Sub

    Private Sub InitializeHotKeyComboBox()
        ' Clearing first puts the thirteen items at exactly indexes 0 to 12, which both mapping
        ' functions rely on.
        Me.HotKeyComboBox.Items.Clear()

        Me.HotKeyComboBox.Items.Add("拡張ﾎﾞﾀﾝ1")
        Me.HotKeyComboBox.Items.Add("拡張ﾎﾞﾀﾝ2")
        Me.HotKeyComboBox.Items.Add("中央ﾎﾞﾀﾝ")
        Me.HotKeyComboBox.Items.Add("Altｷｰx2")
        Me.HotKeyComboBox.Items.Add("Ctrlｷｰx2")
        Me.HotKeyComboBox.Items.Add("Insertｷｰx2")
        Me.HotKeyComboBox.Items.Add("NumLockｷｰx2")
        Me.HotKeyComboBox.Items.Add("Pauseｷｰ")
        Me.HotKeyComboBox.Items.Add("Pauseｷｰx2")
        Me.HotKeyComboBox.Items.Add("ScrollLockｷｰx2")
        Me.HotKeyComboBox.Items.Add("Shiftｷｰx2")
        Me.HotKeyComboBox.Items.Add("ﾎｲｰﾙ回転(↑↓↑)")
        Me.HotKeyComboBox.Items.Add("ﾎｲｰﾙ回転(↓↑↓)")

    End Sub

    Private Sub HotKeyComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles HotKeyComboBox.SelectedIndexChanged

        If isUpdating Then Return

        ' Nothing gives Size.Empty, 0 by 0; it stays empty when no entry is selected, which skips
        ' the restore below and any access to a missing entry.
        Dim selectedStartPosition As Size = Nothing

        If (Me.CurrentEntry IsNot Nothing) Then
            selectedStartPosition = CType(Me.CurrentEntry.Location, Size)
        End If


        ' The entry's location is captured before this event and written back after it, so it
        ' survives whatever the handler does; a saved location of (0, 0) counts as empty and is
        ' not restored.
        RaiseEvent TriggerChanged(Me.GetTriggerFromIndex(Me.HotKeyComboBox.SelectedIndex))


        If Not selectedStartPosition.IsEmpty Then
            Me.CurrentEntry.Location = CType(selectedStartPosition, Point)
            Me.StartPositionValueLabel.Text = GraphicsUtil.FormatCoordinates(Me.CurrentEntry.Location.X, Me.CurrentEntry.Location.Y)
        End If
    End Sub

    Private Sub TenkeyVisibleCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles TenkeyVisibleCheckBox.CheckedChanged
        If isUpdating Then Return
        ' Edits are dropped when no entry is selected.
        If Me.CurrentEntry Is Nothing Then Return

        Me.CurrentEntry.IsDoubled = TenkeyVisibleCheckBox.Checked

        Call MyBase.OnChanged()
    End Sub

    Private Sub ViewStartPositionButton_Click(sender As Object, e As EventArgs) Handles ViewStartPositionButton.Click
        RaiseEvent ViewStartPositionRequested()
    End Sub

    Private Sub StartPositionCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles StartPositionCheckBox.CheckedChanged
        ' The instruction label is visible exactly while start-position select mode is on.
        Me.InstructionLabel.Visible = Me.StartPositionCheckBox.Checked

        RaiseEvent ModeChanged(Me.StartPositionCheckBox.Checked)
    End Sub

    Private Sub NameTextBox_Validating(sender As Object, e As CancelEventArgs) Handles NameTextBox.Validating
        ' Only a zero-length name is rejected, so a name of spaces passes. Cancelling keeps focus
        ' in the text box and leaves the title unchanged.
        If (Me.NameTextBox.Text.Length = 0) Then
            MessageBox.Show("名称を入力してください。", "レイヤー名称入力エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True

            Return
        End If

        CurrentItem.Title = NameTextBox.Text

        MyBase.OnChanged()
    End Sub
End Class
