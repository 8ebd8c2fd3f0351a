<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HotKeyPropertyForm
    Inherits ItemSelectorControl

    'UserControl1 はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.HotKeyGroupBox = New System.Windows.Forms.GroupBox()
        Me.NameTextBox = New System.Windows.Forms.TextBox()
        Me.InstructionLabel = New System.Windows.Forms.Label()
        Me.ViewStartPositionButton = New System.Windows.Forms.Button()
        Me.TenkeyVisibleCheckBox = New System.Windows.Forms.CheckBox()
        Me.StartPositionCheckBox = New System.Windows.Forms.CheckBox()
        Me.HotKeyComboBox = New System.Windows.Forms.ComboBox()
        Me.NameLabel = New System.Windows.Forms.Label()
        Me.HotKeyLabel = New System.Windows.Forms.Label()
        Me.StartPositionValueLabel = New System.Windows.Forms.Label()
        Me.StartPositionTitleLabel = New System.Windows.Forms.Label()
        Me.HotKeyGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'HotKeyGroupBox
        '
        Me.HotKeyGroupBox.Controls.Add(Me.NameTextBox)
        Me.HotKeyGroupBox.Controls.Add(Me.InstructionLabel)
        Me.HotKeyGroupBox.Controls.Add(Me.ViewStartPositionButton)
        Me.HotKeyGroupBox.Controls.Add(Me.TenkeyVisibleCheckBox)
        Me.HotKeyGroupBox.Controls.Add(Me.StartPositionCheckBox)
        Me.HotKeyGroupBox.Controls.Add(Me.HotKeyComboBox)
        Me.HotKeyGroupBox.Controls.Add(Me.NameLabel)
        Me.HotKeyGroupBox.Controls.Add(Me.HotKeyLabel)
        Me.HotKeyGroupBox.Controls.Add(Me.StartPositionValueLabel)
        Me.HotKeyGroupBox.Controls.Add(Me.StartPositionTitleLabel)
        Me.HotKeyGroupBox.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HotKeyGroupBox.ForeColor = System.Drawing.Color.Firebrick
        Me.HotKeyGroupBox.Location = New System.Drawing.Point(3, 3)
        Me.HotKeyGroupBox.Name = "GroupBox2"
        Me.HotKeyGroupBox.Size = New System.Drawing.Size(342, 263)
        Me.HotKeyGroupBox.TabIndex = 10
        Me.HotKeyGroupBox.TabStop = False
        Me.HotKeyGroupBox.Text = "機能"
        '
        'NameTextBox
        '
        Me.NameTextBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NameTextBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NameTextBox.Location = New System.Drawing.Point(113, 35)
        Me.NameTextBox.Name = "TipsNameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(204, 19)
        Me.NameTextBox.TabIndex = 12
        '
        'InstructionLabel
        '
        Me.InstructionLabel.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.InstructionLabel.ForeColor = System.Drawing.Color.Coral
        Me.InstructionLabel.Location = New System.Drawing.Point(23, 208)
        Me.InstructionLabel.Name = "AppealShootLabel"
        Me.InstructionLabel.Size = New System.Drawing.Size(282, 43)
        Me.InstructionLabel.TabIndex = 11
        Me.InstructionLabel.Text = "右のエリアで初期表示位置を直接クリックしてください。"
        Me.InstructionLabel.Visible = False
        '
        'ViewStartPositionButton
        '
        Me.ViewStartPositionButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ViewStartPositionButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ViewStartPositionButton.Location = New System.Drawing.Point(280, 159)
        Me.ViewStartPositionButton.Name = "ViewStartPositionButton"
        Me.ViewStartPositionButton.Size = New System.Drawing.Size(38, 27)
        Me.ViewStartPositionButton.TabIndex = 10
        Me.ViewStartPositionButton.Text = "表示"
        Me.ViewStartPositionButton.UseVisualStyleBackColor = True
        '
        'TenkeyVisibleCheckBox
        '
        Me.TenkeyVisibleCheckBox.AutoSize = True
        Me.TenkeyVisibleCheckBox.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TenkeyVisibleCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TenkeyVisibleCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TenkeyVisibleCheckBox.Location = New System.Drawing.Point(26, 123)
        Me.TenkeyVisibleCheckBox.Name = "TenkeyAreaVisibleTitleLabel"
        Me.TenkeyVisibleCheckBox.Size = New System.Drawing.Size(118, 16)
        Me.TenkeyVisibleCheckBox.TabIndex = 9
        Me.TenkeyVisibleCheckBox.Text = "テンキー領域表示  "
        Me.TenkeyVisibleCheckBox.UseVisualStyleBackColor = True
        '
        'StartPositionCheckBox
        '
        Me.StartPositionCheckBox.Appearance = System.Windows.Forms.Appearance.Button
        Me.StartPositionCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StartPositionCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StartPositionCheckBox.Location = New System.Drawing.Point(113, 159)
        Me.StartPositionCheckBox.Name = "SelectStartPositionCheckbox"
        Me.StartPositionCheckBox.Size = New System.Drawing.Size(54, 28)
        Me.StartPositionCheckBox.TabIndex = 8
        Me.StartPositionCheckBox.Text = "選択"
        Me.StartPositionCheckBox.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.StartPositionCheckBox.UseVisualStyleBackColor = True
        '
        'HotKeyComboBox
        '
        Me.HotKeyComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HotKeyComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HotKeyComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HotKeyComboBox.FormattingEnabled = True
        Me.HotKeyComboBox.Location = New System.Drawing.Point(113, 79)
        Me.HotKeyComboBox.Name = "HotKeyComboBox"
        Me.HotKeyComboBox.Size = New System.Drawing.Size(206, 20)
        Me.HotKeyComboBox.TabIndex = 1
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NameLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.NameLabel.Location = New System.Drawing.Point(24, 39)
        Me.NameLabel.Name = "Label1"
        Me.NameLabel.Size = New System.Drawing.Size(29, 12)
        Me.NameLabel.TabIndex = 0
        Me.NameLabel.Text = "名称"
        '
        'HotKeyLabel
        '
        Me.HotKeyLabel.AutoSize = True
        Me.HotKeyLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HotKeyLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HotKeyLabel.Location = New System.Drawing.Point(24, 82)
        Me.HotKeyLabel.Name = "Label3"
        Me.HotKeyLabel.Size = New System.Drawing.Size(50, 12)
        Me.HotKeyLabel.TabIndex = 0
        Me.HotKeyLabel.Text = "ホットキー"
        '
        'StartPositionValueLabel
        '
        Me.StartPositionValueLabel.AutoSize = True
        Me.StartPositionValueLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StartPositionValueLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StartPositionValueLabel.Location = New System.Drawing.Point(173, 167)
        Me.StartPositionValueLabel.Name = "StartPositionLabel"
        Me.StartPositionValueLabel.Size = New System.Drawing.Size(38, 12)
        Me.StartPositionValueLabel.TabIndex = 7
        Me.StartPositionValueLabel.Text = "Label7"
        '
        'StartPositionTitleLabel
        '
        Me.StartPositionTitleLabel.AutoSize = True
        Me.StartPositionTitleLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.StartPositionTitleLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.StartPositionTitleLabel.Location = New System.Drawing.Point(24, 167)
        Me.StartPositionTitleLabel.Name = "StartPositionTitleLabel"
        Me.StartPositionTitleLabel.Size = New System.Drawing.Size(77, 12)
        Me.StartPositionTitleLabel.TabIndex = 0
        Me.StartPositionTitleLabel.Text = "初期表示位置"
        '
        'HotKeyPropertyForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.HotKeyGroupBox)
        Me.Name = "HotKeyProperty"
        Me.Size = New System.Drawing.Size(348, 406)
        Me.HotKeyGroupBox.ResumeLayout(False)
        Me.HotKeyGroupBox.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HotKeyGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents TenkeyVisibleCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents StartPositionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents HotKeyComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents HotKeyLabel As System.Windows.Forms.Label
    Friend WithEvents StartPositionValueLabel As System.Windows.Forms.Label
    Friend WithEvents StartPositionTitleLabel As System.Windows.Forms.Label
    Friend WithEvents ViewStartPositionButton As System.Windows.Forms.Button
    Friend WithEvents InstructionLabel As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label

End Class
