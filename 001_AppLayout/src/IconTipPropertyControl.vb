' Edits one icon item in a property panel: its launch target (executable path, arguments, start
' directory, window style), its caption, its grid size, and three icon image files with their
' on/off flags. The CurrentItem setter picks the item up from the graph's Focus, and PrepareLayout
' copies its values into the controls under the isLoading guard. Edits flow back through combo and
' checkbox change handlers, text box Validated handlers and file or folder dialog buttons, each
' writing straight to the item. Choosing a new executable resets the caption, start directory and
' all icon paths from it and reloads the panel.
Imports System.ComponentModel
Public Class IconTipPropertyControl
    Inherits ItemSelectorControl

    ''' <summary>
    ''' Item being edited, cached from CurrentItem.Focus by the CurrentItem setter. Every handler
    ''' dereferences it, so a non-Nothing CurrentItem must be set before PrepareLayout or any
    ''' control event runs.
    ''' </summary>
    Private targetItem As IconItem
    ''' <summary>
    ''' True while PrepareLayout copies item values into the controls. The checkbox, size and window
    ''' style handlers return early on it, so loading does not write values back, mark the item or
    ''' raise OnChanged.
    ''' </summary>
    Private isLoading As Boolean = False
    Public Sub New()
        Me.InitializeComponent()
    End Sub
    ''' <summary>
    ''' Refreshes every control from targetItem, and runs again after a value changes outside the
    ''' controls (dialogs, SetExecuteFile) so the panel shows it. Setting Text raises only
    ''' TextChanged, not Validated, so only the combo and checkbox handlers need the isLoading
    ''' guard.
    ''' </summary>
    Public Overrides Sub PrepareLayout()
        MyBase.PrepareLayout()
        ' Set before the first control assignment and cleared after the last, so any handler
        ' raised in between returns without writing back.
        Me.isLoading = True
        Me.PositionLabel.Text = GraphicsUtil.FormatCoordinates(Me.targetItem.Column, Me.targetItem.Row)
        ' Combo indexes start at 0 and sizes start at 1, so a width of 3 selects index 2. The size
        ' handlers add the 1 back.
        Me.SizeXPieceCombo.SelectedIndex = Me.targetItem.Size.Width - 1
        Me.SizeYPieceCombo.SelectedIndex = Me.targetItem.Size.Height - 1
        Me.ExecuteFileTextBox.Text = Me.targetItem.DirectoryPath
        Me.ArgumentTextbox.Text = Me.targetItem.Arguments
        Me.InitialDirectoryTextbox.Text = Me.targetItem.ParentDirectory
        Me.WindowStateComboBox.SelectedIndex = Me.ToWindowStyleIndex(Me.targetItem.WindowStyle)
        Me.CaptionTextBox.Text = Me.targetItem.DisplayName
        Me.SmallIconEnabledCheckBox.Checked = Me.targetItem.UseSmallIcon
        ' The Large controls bind to the Medium properties and the ExtraLarge controls to the
        ' Large properties, here and in every handler below.
        Me.LargeIconEnabledCheckBox.Checked = Me.targetItem.UseMediumIcon
        Me.ExtraLargeIconEnabledCheckBox.Checked = Me.targetItem.UseLargeIcon
        Me.SmallIconFileNameTextbox.Text = Me.targetItem.SmallIconPath
        Me.LargeIconFileNameTextbox.Text = Me.targetItem.MediumIconPath
        Me.ExtraLargeIconFileNameTextbox.Text = Me.targetItem.LargeIconPath
        Me.isLoading = False
    End Sub
    ''' <summary>
    ''' Setting a graph also caches its Focus as the IconItem to edit. DirectCast throws if Focus
    ''' holds another type, and a Nothing graph clears the cache. The setter does not refresh the
    ''' controls; PrepareLayout does that.
    ''' </summary>
    Public Overrides Property CurrentItem() As NodeGraph
        Get
            Return MyBase.CurrentItem
        End Get
        Set(ByVal value As NodeGraph)
            MyBase.CurrentItem = value
            If MyBase.CurrentItem IsNot Nothing Then
                Me.targetItem = DirectCast(MyBase.CurrentItem.Focus, IconItem)
            Else
                Me.targetItem = Nothing
            End If
        End Set
    End Property
    Private Sub SizeXPieceCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeXPieceCombo.SelectedIndexChanged
        If Me.isLoading Then Return
        ' Only the width changes and the height is kept. Index 0 gives width 1 and index 2 gives
        ' width 3.
        Me.targetItem.Size = New Size(Me.SizeXPieceCombo.SelectedIndex + 1, Me.targetItem.Size.Height)
        MyBase.OnChanged()
    End Sub
    Private Sub SizeYPieceCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SizeYPieceCombo.SelectedIndexChanged
        If Me.isLoading Then Return
        Me.targetItem.Size = New Size(Me.targetItem.Size.Width, Me.SizeYPieceCombo.SelectedIndex + 1)
        MyBase.OnChanged()
    End Sub
    ''' <summary>
    ''' Maps a window style to a combo index in the order Normal, Minimized, Maximized. Any other
    ''' style, such as Hidden, shows as Normal at index 0. Loading is guarded, so a Hidden item
    ''' keeps its style until the user picks an entry.
    ''' </summary>
    Private Function ToWindowStyleIndex(ByVal value As System.Diagnostics.ProcessWindowStyle) As Integer
        Select Case value
            Case System.Diagnostics.ProcessWindowStyle.Normal
                Return 0
            Case System.Diagnostics.ProcessWindowStyle.Minimized
                Return 1
            Case System.Diagnostics.ProcessWindowStyle.Maximized
                Return 2
            Case Else
                Return 0
        End Select
    End Function
    ''' <summary>
    ''' Inverse of ToWindowStyleIndex. Any index outside 0 to 2, including -1 when nothing is
    ''' selected, yields Normal.
    ''' </summary>
    Private Function ToWindowStyle(ByVal value As Integer) As System.Diagnostics.ProcessWindowStyle
        Select Case value
            Case 0
                Return System.Diagnostics.ProcessWindowStyle.Normal
            Case 1
                Return System.Diagnostics.ProcessWindowStyle.Minimized
            Case 2
                Return System.Diagnostics.ProcessWindowStyle.Maximized
            Case Else
                Return System.Diagnostics.ProcessWindowStyle.Normal
        End Select
    End Function
    ''' <summary>
    ''' Opens the dialog at the current executable and, on OK, applies the choice through
    ''' SetExecuteFile, the same path a typed entry takes. Cancel leaves the item untouched.
    ''' </summary>
    Private Sub CallFileExeButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CallFileExeButton.Click
        Me.OpenFileDialog1.FileName = Me.targetItem.DirectoryPath
        Me.OpenFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(Me.targetItem.DirectoryPath)
        Me.OpenFileDialog1.AutoUpgradeEnabled = True
        Me.OpenFileDialog1.Multiselect = False
        Me.OpenFileDialog1.Title = "実行ﾌｧｲﾙの選択"
        If Me.OpenFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Me.SetExecuteFile(Me.OpenFileDialog1.FileName)
        End If
    End Sub
    Private Sub ExecuteFileTextBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExecuteFileTextBox.Validated
        ' Skips when the text is unchanged, so tabbing through the box without editing does not
        ' reset the caption, start directory and icon paths.
        If Me.targetItem.DirectoryPath = Me.ExecuteFileTextBox.Text Then
            Return
        End If
        Me.SetExecuteFile(Me.ExecuteFileTextBox.Text)
    End Sub
    ''' <summary>
    ''' An empty box passes silently. For a missing file the handler only shows a message and does
    ''' not set e.Cancel, so focus still leaves and the Validated handler stores the path anyway.
    ''' </summary>
    Private Sub ExecuteFileTextBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ExecuteFileTextBox.Validating
        If Me.ExecuteFileTextBox.Text = "" Then
            Return
        End If
        If Not System.IO.File.Exists(Me.ExecuteFileTextBox.Text) Then
            System.Windows.Forms.MessageBox.Show("指定したファイルは存在しません。", "入力エラー", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End If
    End Sub
    ''' <summary>
    ''' Stores a new executable and derives the rest from it. The caption comes from
    ''' GetFileNameForDisplay with the shared document's CaptionDefaultType, the start directory is
    ''' the path's folder, and all three icon paths are set to the executable itself.
    ''' </summary>
    Private Sub SetExecuteFile(ByVal path As String)
        Me.targetItem.DirectoryPath = path
        Me.targetItem.DisplayName = CStr(GraphicsUtil.GetFileNameForDisplay(Me.targetItem.DirectoryPath, ItemSelectorControl.SharedDocument.CaptionDefaultType))
        Me.targetItem.ParentDirectory = System.IO.Path.GetDirectoryName(Me.targetItem.DirectoryPath)
        Me.targetItem.SmallIconPath = Me.targetItem.DirectoryPath
        Me.targetItem.MediumIconPath = Me.targetItem.DirectoryPath
        Me.targetItem.LargeIconPath = Me.targetItem.DirectoryPath
        ' OnChanged is raised only after every field is set. PrepareLayout then reloads the
        ' controls so they show the derived caption, folder and icon paths instead of the old
        ' ones.
        Me.targetItem.MarkDeleted()
        MyBase.OnChanged()
        Me.PrepareLayout()
    End Sub

    ''' <summary>
    ''' Each icon flag and icon path edit calls MarkDeleted on the item and raises OnChanged. The
    ''' size handlers raise OnChanged without MarkDeleted.
    ''' </summary>
    Private Sub SmallIconEnabledCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SmallIconEnabledCheckBox.CheckedChanged
        If Me.isLoading Then
            Return
        End If
        Me.targetItem.UseSmallIcon = Me.SmallIconEnabledCheckBox.Checked
        Me.targetItem.MarkDeleted()
        MyBase.OnChanged()

    End Sub

    ''' <summary>
    ''' Dialog results are written to the item directly, so PrepareLayout runs afterwards to put the
    ''' new path into the text box. All three icon dialogs use the same title text.
    ''' </summary>
    Private Sub CallSmallIconButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CallSmallIconButton.Click
        Me.OpenFileDialog1.FileName = Me.targetItem.SmallIconPath
        Me.OpenFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(Me.targetItem.SmallIconPath)
        Me.OpenFileDialog1.AutoUpgradeEnabled = True
        Me.OpenFileDialog1.Multiselect = False
        Me.OpenFileDialog1.Title = "32ﾋﾟｸｾﾙ相当の画像選択"
        If Me.OpenFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Me.targetItem.SmallIconPath = Me.OpenFileDialog1.FileName
            Me.targetItem.MarkDeleted()
            MyBase.OnChanged()
            Me.PrepareLayout()
        End If
    End Sub
    ''' <summary>
    ''' Unlike the dialog route, no reload is needed here because the text box already shows the
    ''' value.
    ''' </summary>
    Private Sub SmallIconFileNameTextbox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles SmallIconFileNameTextbox.Validated
        If Me.targetItem.SmallIconPath = Me.SmallIconFileNameTextbox.Text Then
            Return
        End If
        Me.targetItem.SmallIconPath = Me.SmallIconFileNameTextbox.Text
        Me.targetItem.MarkDeleted()
        MyBase.OnChanged()
    End Sub
    ''' <summary>
    ''' Follows the same rule as the executable box: the warning does not block the value.
    ''' </summary>
    Private Sub SmallIconFileNameTextbox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SmallIconFileNameTextbox.Validating
        If Me.SmallIconFileNameTextbox.Text = "" Then
            Return
        End If
        If Not System.IO.File.Exists(Me.SmallIconFileNameTextbox.Text) Then
            System.Windows.Forms.MessageBox.Show("指定したファイルは存在しません。", "入力エラー", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub LargeIconEnabledCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LargeIconEnabledCheckBox.CheckedChanged
        If Me.isLoading Then
            Return
        End If
        Me.targetItem.UseMediumIcon = Me.LargeIconEnabledCheckBox.Checked
        Me.targetItem.MarkDeleted()
        MyBase.OnChanged()

    End Sub

    ''' <summary>
    ''' Writes MediumIconPath, matching the mapping in PrepareLayout.
    ''' </summary>
    Private Sub LargeIconFileNameTextbox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles LargeIconFileNameTextbox.Validated
        If Me.targetItem.MediumIconPath = Me.LargeIconFileNameTextbox.Text Then
            Return
        End If
        Me.targetItem.MediumIconPath = Me.LargeIconFileNameTextbox.Text
        Me.targetItem.MarkDeleted()
        MyBase.OnChanged()
    End Sub

    Private Sub LargeIconFileNameTextbox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles LargeIconFileNameTextbox.Validating
        If Me.LargeIconFileNameTextbox.Text = "" Then
            Return
        End If
        If Not System.IO.File.Exists(Me.LargeIconFileNameTextbox.Text) Then
            System.Windows.Forms.MessageBox.Show("指定したファイルは存在しません。", "入力エラー", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub CallLargeIconButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CallLargeIconButton.Click
        Me.OpenFileDialog1.FileName = Me.targetItem.MediumIconPath
        Me.OpenFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(Me.targetItem.MediumIconPath)
        Me.OpenFileDialog1.AutoUpgradeEnabled = True
        Me.OpenFileDialog1.Multiselect = False
        Me.OpenFileDialog1.Title = "32ﾋﾟｸｾﾙ相当の画像選択"
        If Me.OpenFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Me.targetItem.MediumIconPath = Me.OpenFileDialog1.FileName
            Me.targetItem.MarkDeleted()
            MyBase.OnChanged()
            Me.PrepareLayout()
        End If
    End Sub

    Private Sub ExtraLargeIconEnabledCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtraLargeIconEnabledCheckBox.CheckedChanged
        If Me.isLoading Then
            Return
        End If
        Me.targetItem.UseLargeIcon = Me.ExtraLargeIconEnabledCheckBox.Checked
        Me.targetItem.MarkDeleted()
        MyBase.OnChanged()
    End Sub

    Private Sub CallExtraLargeIconButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CallExtraLargeIconButton.Click
        Me.OpenFileDialog1.FileName = Me.targetItem.LargeIconPath
        Me.OpenFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(Me.targetItem.LargeIconPath)
        Me.OpenFileDialog1.AutoUpgradeEnabled = True
        Me.OpenFileDialog1.Multiselect = False
        Me.OpenFileDialog1.Title = "32ﾋﾟｸｾﾙ相当の画像選択"
        If Me.OpenFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Me.targetItem.LargeIconPath = Me.OpenFileDialog1.FileName
            Me.targetItem.MarkDeleted()
            MyBase.OnChanged()
            Me.PrepareLayout()
        End If
    End Sub

    ''' <summary>
    ''' Writes LargeIconPath, matching the mapping in PrepareLayout.
    ''' </summary>
    Private Sub ExtraLargeIconFileNameTextbox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExtraLargeIconFileNameTextbox.Validated
        If Me.targetItem.LargeIconPath = Me.ExtraLargeIconFileNameTextbox.Text Then
            Return
        End If
        Me.targetItem.LargeIconPath = Me.ExtraLargeIconFileNameTextbox.Text
        Me.targetItem.MarkDeleted()
        MyBase.OnChanged()
    End Sub

    Private Sub ExtraLargeIconFileNameTextbox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ExtraLargeIconFileNameTextbox.Validating
        If Me.ExtraLargeIconFileNameTextbox.Text = "" Then
            Return
        End If
        If Not System.IO.File.Exists(Me.ExtraLargeIconFileNameTextbox.Text) Then
            System.Windows.Forms.MessageBox.Show("指定したファイルは存在しません。", "入力エラー", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Argument, caption, start directory and window style edits write to the item without
    ''' MarkDeleted or OnChanged. They are stored on every Validated, even when the text is
    ''' unchanged.
    ''' </summary>
    Private Sub ArgumentTextbox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArgumentTextbox.Validated
        Me.targetItem.Arguments = Me.ArgumentTextbox.Text
    End Sub

    ''' <summary>
    ''' A caption typed here is overwritten whenever SetExecuteFile runs for a new executable.
    ''' </summary>
    Private Sub CaptionTextBox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles CaptionTextBox.Validated
        Me.targetItem.DisplayName = Me.CaptionTextBox.Text
    End Sub

    Private Sub InitialDirectoryTextbox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles InitialDirectoryTextbox.TextChanged
    End Sub

    ''' <summary>
    ''' SetExecuteFile also replaces this value with the new executable's folder.
    ''' </summary>
    Private Sub InitialDirectoryTextbox_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles InitialDirectoryTextbox.Validated
        Me.targetItem.ParentDirectory = Me.InitialDirectoryTextbox.Text
    End Sub

    ''' <summary>
    ''' Browsing starts at the folder in the text box. Setting Text does not raise Validated, so the
    ''' chosen folder is also stored on the item directly. Cancel leaves both unchanged.
    ''' </summary>
    Private Sub CallInitialDirectory_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CallInitialDirectory.Click
        Me.FolderBrowserDialog1.ShowNewFolderButton = True
        Me.FolderBrowserDialog1.SelectedPath = Me.InitialDirectoryTextbox.Text
        If Me.FolderBrowserDialog1.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then
            Return
        End If
        Me.InitialDirectoryTextbox.Text = Me.FolderBrowserDialog1.SelectedPath
        Me.targetItem.ParentDirectory = Me.FolderBrowserDialog1.SelectedPath
    End Sub

    ''' <summary>
    ''' The index passes through ToWindowStyle, so an unselected combo (-1) stores Normal.
    ''' </summary>
    Private Sub WindowStateComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WindowStateComboBox.SelectedIndexChanged
        If Me.isLoading Then Return
        Me.targetItem.WindowStyle = Me.ToWindowStyle(Me.WindowStateComboBox.SelectedIndex)
    End Sub
End Class
