<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TextTipPropertyForm
    Inherits ItemSelectorControl

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            If e AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(e)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.AppearanceGroup = New System.Windows.Forms.GroupBox
        Me.TransparentButton = New System.Windows.Forms.Button
        Me.TextBox = New System.Windows.Forms.TextBox
        Me.PositionLabel = New System.Windows.Forms.Label
        Me.PositionCaption = New System.Windows.Forms.Label
        Me.HeightLabel = New System.Windows.Forms.Label
        Me.WidthLabel = New System.Windows.Forms.Label
        Me.HeightCombo = New System.Windows.Forms.ComboBox
        Me.WidthCombo = New System.Windows.Forms.ComboBox
        Me.SizeCaption = New System.Windows.Forms.Label
        Me.BackColorCaption = New System.Windows.Forms.Label
        Me.FontCaption = New System.Windows.Forms.Label
        Me.ForeColorCaption = New System.Windows.Forms.Label
        Me.ShapeCaption = New System.Windows.Forms.Label
        Me.AlignCaption = New System.Windows.Forms.Label
        Me.ShapeCombo = New System.Windows.Forms.ComboBox
        Me.AlignCombo = New System.Windows.Forms.ComboBox
        Me.BackColorLabel = New System.Windows.Forms.Label
        Me.FontLabel = New System.Windows.Forms.Label
        Me.ForeColorLabel = New System.Windows.Forms.Label
        Me.BackColorButton = New System.Windows.Forms.Button
        Me.FontButton = New System.Windows.Forms.Button
        Me.ForeColorButton = New System.Windows.Forms.Button
        Me.ColorDialog = New System.Windows.Forms.ColorDialog
        Me.FontDialog = New System.Windows.Forms.FontDialog
        Me.RelationTargetCaption = New System.Windows.Forms.Label
        Me.RelationTipLabel = New System.Windows.Forms.Label
        Me.RelationGroup = New System.Windows.Forms.GroupBox
        Me.RelationSelectCheck = New System.Windows.Forms.CheckBox
        Me.FirstWorker = New System.ComponentModel.BackgroundWorker
        Me.SecondWorker = New System.ComponentModel.BackgroundWorker
        Me.ThirdWorker = New System.ComponentModel.BackgroundWorker
        Me.FourthWorker = New System.ComponentModel.BackgroundWorker
        Me.FifthWorker = New System.ComponentModel.BackgroundWorker
        Me.AppearanceGroup.SuspendLayout()
        Me.RelationGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'AppearanceGroup
        '
        Me.AppearanceGroup.Controls.Add(Me.TransparentButton)
        Me.AppearanceGroup.Controls.Add(Me.TextBox)
        Me.AppearanceGroup.Controls.Add(Me.PositionLabel)
        Me.AppearanceGroup.Controls.Add(Me.PositionCaption)
        Me.AppearanceGroup.Controls.Add(Me.HeightLabel)
        Me.AppearanceGroup.Controls.Add(Me.WidthLabel)
        Me.AppearanceGroup.Controls.Add(Me.HeightCombo)
        Me.AppearanceGroup.Controls.Add(Me.WidthCombo)
        Me.AppearanceGroup.Controls.Add(Me.SizeCaption)
        Me.AppearanceGroup.Controls.Add(Me.BackColorCaption)
        Me.AppearanceGroup.Controls.Add(Me.FontCaption)
        Me.AppearanceGroup.Controls.Add(Me.ForeColorCaption)
        Me.AppearanceGroup.Controls.Add(Me.ShapeCaption)
        Me.AppearanceGroup.Controls.Add(Me.AlignCaption)
        Me.AppearanceGroup.Controls.Add(Me.ShapeCombo)
        Me.AppearanceGroup.Controls.Add(Me.AlignCombo)
        Me.AppearanceGroup.Controls.Add(Me.BackColorLabel)
        Me.AppearanceGroup.Controls.Add(Me.FontLabel)
        Me.AppearanceGroup.Controls.Add(Me.ForeColorLabel)
        Me.AppearanceGroup.Controls.Add(Me.BackColorButton)
        Me.AppearanceGroup.Controls.Add(Me.FontButton)
        Me.AppearanceGroup.Controls.Add(Me.ForeColorButton)
        Me.AppearanceGroup.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AppearanceGroup.ForeColor = System.Drawing.Color.Firebrick
        Me.AppearanceGroup.Location = New System.Drawing.Point(3, 3)
        Me.AppearanceGroup.Name = "GroupBox1"
        Me.AppearanceGroup.Size = New System.Drawing.Size(330, 330)
        Me.AppearanceGroup.TabIndex = 9
        Me.AppearanceGroup.TabStop = False
        Me.AppearanceGroup.Text = "外観"
        '
        'TransparentButton
        '
        Me.TransparentButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TransparentButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TransparentButton.Location = New System.Drawing.Point(273, 175)
        Me.TransparentButton.Name = "BackColorTransparentButton"
        Me.TransparentButton.Size = New System.Drawing.Size(51, 22)
        Me.TransparentButton.TabIndex = 14
        Me.TransparentButton.Text = "透明"
        Me.TransparentButton.UseVisualStyleBackColor = True
        '
        'TextBox
        '
        Me.TextBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox.Location = New System.Drawing.Point(22, 228)
        Me.TextBox.Multiline = True
        Me.TextBox.Name = "TextTextBox"
        Me.TextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox.Size = New System.Drawing.Size(302, 91)
        Me.TextBox.TabIndex = 13
        '
        'PositionLabel
        '
        Me.PositionLabel.AutoSize = True
        Me.PositionLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PositionLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PositionLabel.Location = New System.Drawing.Point(78, 27)
        Me.PositionLabel.Name = "PositionLabel"
        Me.PositionLabel.Size = New System.Drawing.Size(29, 12)
        Me.PositionLabel.TabIndex = 12
        Me.PositionLabel.Text = "位置"
        '
        'PositionCaption
        '
        Me.PositionCaption.AutoSize = True
        Me.PositionCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PositionCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PositionCaption.Location = New System.Drawing.Point(23, 27)
        Me.PositionCaption.Name = "Label8"
        Me.PositionCaption.Size = New System.Drawing.Size(29, 12)
        Me.PositionCaption.TabIndex = 11
        Me.PositionCaption.Text = "位置"
        '
        'HeightLabel
        '
        Me.HeightLabel.AutoSize = True
        Me.HeightLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HeightLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HeightLabel.Location = New System.Drawing.Point(140, 58)
        Me.HeightLabel.Name = "Label6"
        Me.HeightLabel.Size = New System.Drawing.Size(45, 12)
        Me.HeightLabel.TabIndex = 10
        Me.HeightLabel.Text = "×  高さ"
        '
        'WidthLabel
        '
        Me.WidthLabel.AutoSize = True
        Me.WidthLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.WidthLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WidthLabel.Location = New System.Drawing.Point(78, 58)
        Me.WidthLabel.Name = "Label5"
        Me.WidthLabel.Size = New System.Drawing.Size(17, 12)
        Me.WidthLabel.TabIndex = 9
        Me.WidthLabel.Text = "幅"
        '
        'HeightCombo
        '
        Me.HeightCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.HeightCombo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.HeightCombo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.HeightCombo.FormattingEnabled = True
        Me.HeightCombo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.HeightCombo.Location = New System.Drawing.Point(191, 55)
        Me.HeightCombo.Name = "SizeYPieceCombo"
        Me.HeightCombo.Size = New System.Drawing.Size(37, 20)
        Me.HeightCombo.TabIndex = 8
        '
        'WidthCombo
        '
        Me.WidthCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.WidthCombo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.WidthCombo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WidthCombo.FormattingEnabled = True
        Me.WidthCombo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20"})
        Me.WidthCombo.Location = New System.Drawing.Point(97, 55)
        Me.WidthCombo.Name = "SizeXPieceCombo"
        Me.WidthCombo.Size = New System.Drawing.Size(37, 20)
        Me.WidthCombo.TabIndex = 7
        '
        'SizeCaption
        '
        Me.SizeCaption.AutoSize = True
        Me.SizeCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SizeCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SizeCaption.Location = New System.Drawing.Point(23, 58)
        Me.SizeCaption.Name = "Label7"
        Me.SizeCaption.Size = New System.Drawing.Size(34, 12)
        Me.SizeCaption.TabIndex = 0
        Me.SizeCaption.Text = "大きさ"
        '
        'BackColorCaption
        '
        Me.BackColorCaption.AutoSize = True
        Me.BackColorCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackColorCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackColorCaption.Location = New System.Drawing.Point(23, 180)
        Me.BackColorCaption.Name = "Label4"
        Me.BackColorCaption.Size = New System.Drawing.Size(41, 12)
        Me.BackColorCaption.TabIndex = 0
        Me.BackColorCaption.Text = "背景色"
        '
        'FontCaption
        '
        Me.FontCaption.AutoSize = True
        Me.FontCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FontCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FontCaption.Location = New System.Drawing.Point(23, 89)
        Me.FontCaption.Name = "Label9"
        Me.FontCaption.Size = New System.Drawing.Size(38, 12)
        Me.FontCaption.TabIndex = 0
        Me.FontCaption.Text = "フォント"
        '
        'ForeColorCaption
        '
        Me.ForeColorCaption.AutoSize = True
        Me.ForeColorCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColorCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ForeColorCaption.Location = New System.Drawing.Point(23, 120)
        Me.ForeColorCaption.Name = "Label1"
        Me.ForeColorCaption.Size = New System.Drawing.Size(41, 12)
        Me.ForeColorCaption.TabIndex = 0
        Me.ForeColorCaption.Text = "前景色"
        '
        'ShapeCaption
        '
        Me.ShapeCaption.AutoSize = True
        Me.ShapeCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ShapeCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ShapeCaption.Location = New System.Drawing.Point(23, 209)
        Me.ShapeCaption.Name = "Label3"
        Me.ShapeCaption.Size = New System.Drawing.Size(53, 12)
        Me.ShapeCaption.TabIndex = 0
        Me.ShapeCaption.Text = "背景形状"
        '
        'AlignCaption
        '
        Me.AlignCaption.AutoSize = True
        Me.AlignCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AlignCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AlignCaption.Location = New System.Drawing.Point(23, 149)
        Me.AlignCaption.Name = "Label2"
        Me.AlignCaption.Size = New System.Drawing.Size(29, 12)
        Me.AlignCaption.TabIndex = 0
        Me.AlignCaption.Text = "配置"
        '
        'ShapeCombo
        '
        Me.ShapeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ShapeCombo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ShapeCombo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ShapeCombo.FormattingEnabled = True
        Me.ShapeCombo.Items.AddRange(New Object() {"四角形", "左上欠け", "右上欠け", "右下欠け", "左下欠け", "左矢印", "右矢印", "上矢印", "下矢印", "角丸"})
        Me.ShapeCombo.Location = New System.Drawing.Point(80, 206)
        Me.ShapeCombo.Name = "BackgroundFigureCombobox"
        Me.ShapeCombo.Size = New System.Drawing.Size(168, 20)
        Me.ShapeCombo.TabIndex = 6
        '
        'AlignCombo
        '
        Me.AlignCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AlignCombo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.AlignCombo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.AlignCombo.FormattingEnabled = True
        Me.AlignCombo.Items.AddRange(New Object() {"BottomCenter", "BottomLeft", "BottomRight", "MiddleCenter", "MiddleLeft", "MiddleRight", "TopCenter", "TopLeft", "TopRight"})
        Me.AlignCombo.Location = New System.Drawing.Point(80, 146)
        Me.AlignCombo.Name = "AlignComboBox"
        Me.AlignCombo.Size = New System.Drawing.Size(168, 20)
        Me.AlignCombo.TabIndex = 6
        '
        'BackColorLabel
        '
        Me.BackColorLabel.AutoSize = True
        Me.BackColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackColorLabel.Location = New System.Drawing.Point(140, 180)
        Me.BackColorLabel.Name = "BackColorLabel"
        Me.BackColorLabel.Size = New System.Drawing.Size(108, 12)
        Me.BackColorLabel.TabIndex = 5
        Me.BackColorLabel.Text = "lightgoldenrodyellow"
        '
        'FontLabel
        '
        Me.FontLabel.AutoSize = True
        Me.FontLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FontLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FontLabel.Location = New System.Drawing.Point(140, 89)
        Me.FontLabel.Name = "FontLabel"
        Me.FontLabel.Size = New System.Drawing.Size(38, 12)
        Me.FontLabel.TabIndex = 5
        Me.FontLabel.Text = "Label7"
        '
        'ForeColorLabel
        '
        Me.ForeColorLabel.AutoSize = True
        Me.ForeColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ForeColorLabel.Location = New System.Drawing.Point(140, 120)
        Me.ForeColorLabel.Name = "ForeColorLabel"
        Me.ForeColorLabel.Size = New System.Drawing.Size(38, 12)
        Me.ForeColorLabel.TabIndex = 5
        Me.ForeColorLabel.Text = "Label7"
        '
        'BackColorButton
        '
        Me.BackColorButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.BackColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BackColorButton.Location = New System.Drawing.Point(80, 172)
        Me.BackColorButton.Name = "BackColorCall"
        Me.BackColorButton.Size = New System.Drawing.Size(54, 28)
        Me.BackColorButton.TabIndex = 2
        Me.BackColorButton.Text = "指定"
        Me.BackColorButton.UseVisualStyleBackColor = True
        '
        'FontButton
        '
        Me.FontButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FontButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FontButton.Location = New System.Drawing.Point(80, 81)
        Me.FontButton.Name = "FontCall"
        Me.FontButton.Size = New System.Drawing.Size(54, 28)
        Me.FontButton.TabIndex = 2
        Me.FontButton.Text = "指定"
        Me.FontButton.UseVisualStyleBackColor = True
        '
        'ForeColorButton
        '
        Me.ForeColorButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ForeColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ForeColorButton.Location = New System.Drawing.Point(80, 112)
        Me.ForeColorButton.Name = "ForeColorCall"
        Me.ForeColorButton.Size = New System.Drawing.Size(54, 28)
        Me.ForeColorButton.TabIndex = 2
        Me.ForeColorButton.Text = "指定"
        Me.ForeColorButton.UseVisualStyleBackColor = True
        '
        'RelationTargetCaption
        '
        Me.RelationTargetCaption.AutoSize = True
        Me.RelationTargetCaption.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RelationTargetCaption.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RelationTargetCaption.Location = New System.Drawing.Point(18, 25)
        Me.RelationTargetCaption.Name = "Label10"
        Me.RelationTargetCaption.Size = New System.Drawing.Size(41, 12)
        Me.RelationTargetCaption.TabIndex = 10
        Me.RelationTargetCaption.Text = "連携先"
        '
        'RelationTipLabel
        '
        Me.RelationTipLabel.AutoSize = True
        Me.RelationTipLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RelationTipLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RelationTipLabel.Location = New System.Drawing.Point(135, 25)
        Me.RelationTipLabel.Name = "RelationTipLabel"
        Me.RelationTipLabel.Size = New System.Drawing.Size(108, 12)
        Me.RelationTipLabel.TabIndex = 12
        Me.RelationTipLabel.Text = "lightgoldenrodyellow"
        '
        'RelationGroup
        '
        Me.RelationGroup.Controls.Add(Me.RelationSelectCheck)
        Me.RelationGroup.Controls.Add(Me.RelationTargetCaption)
        Me.RelationGroup.Controls.Add(Me.RelationTipLabel)
        Me.RelationGroup.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RelationGroup.ForeColor = System.Drawing.Color.Firebrick
        Me.RelationGroup.Location = New System.Drawing.Point(5, 339)
        Me.RelationGroup.Name = "GroupBox2"
        Me.RelationGroup.Size = New System.Drawing.Size(328, 54)
        Me.RelationGroup.TabIndex = 13
        Me.RelationGroup.TabStop = False
        Me.RelationGroup.Text = "機能"
        '
        'RelationSelectCheck
        '
        Me.RelationSelectCheck.Appearance = System.Windows.Forms.Appearance.Button
        Me.RelationSelectCheck.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RelationSelectCheck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RelationSelectCheck.Location = New System.Drawing.Point(77, 16)
        Me.RelationSelectCheck.Name = "RelationSelectCheck"
        Me.RelationSelectCheck.Size = New System.Drawing.Size(55, 30)
        Me.RelationSelectCheck.TabIndex = 13
        Me.RelationSelectCheck.Text = "選択"
        Me.RelationSelectCheck.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RelationSelectCheck.UseVisualStyleBackColor = True
        '
        'TextTipPropertyForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.RelationGroup)
        Me.Controls.Add(Me.AppearanceGroup)
        Me.Name = "TextTipProperty"
        Me.Size = New System.Drawing.Size(348, 406)
        Me.AppearanceGroup.ResumeLayout(False)
        Me.AppearanceGroup.PerformLayout()
        Me.RelationGroup.ResumeLayout(False)
        Me.RelationGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AppearanceGroup As System.Windows.Forms.GroupBox
    Friend WithEvents PositionLabel As System.Windows.Forms.Label
    Friend WithEvents PositionCaption As System.Windows.Forms.Label
    Friend WithEvents HeightLabel As System.Windows.Forms.Label
    Friend WithEvents WidthLabel As System.Windows.Forms.Label
    Friend WithEvents HeightCombo As System.Windows.Forms.ComboBox
    Friend WithEvents WidthCombo As System.Windows.Forms.ComboBox
    Friend WithEvents SizeCaption As System.Windows.Forms.Label
    Friend WithEvents ForeColorCaption As System.Windows.Forms.Label
    Friend WithEvents AlignCaption As System.Windows.Forms.Label
    Friend WithEvents AlignCombo As System.Windows.Forms.ComboBox
    Friend WithEvents ForeColorLabel As System.Windows.Forms.Label
    Friend WithEvents ForeColorButton As System.Windows.Forms.Button
    Friend WithEvents BackColorCaption As System.Windows.Forms.Label
    Friend WithEvents BackColorLabel As System.Windows.Forms.Label
    Friend WithEvents BackColorButton As System.Windows.Forms.Button
    Friend WithEvents FontCaption As System.Windows.Forms.Label
    Friend WithEvents FontLabel As System.Windows.Forms.Label
    Friend WithEvents FontButton As System.Windows.Forms.Button
    Friend WithEvents TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents TransparentButton As System.Windows.Forms.Button
    Friend WithEvents RelationTargetCaption As System.Windows.Forms.Label
    Friend WithEvents RelationTipLabel As System.Windows.Forms.Label
    Friend WithEvents RelationGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FirstWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents SecondWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ThirdWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents FourthWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents RelationSelectCheck As System.Windows.Forms.CheckBox
    Friend WithEvents FifthWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents ShapeCaption As System.Windows.Forms.Label
    Friend WithEvents ShapeCombo As System.Windows.Forms.ComboBox
End Class
