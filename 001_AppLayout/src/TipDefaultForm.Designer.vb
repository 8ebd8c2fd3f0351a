<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TipDefaultForm
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.TipSelectList = New System.Windows.Forms.ListBox
        Me.FileTipGroup = New System.Windows.Forms.GroupBox
        Me.TextTipDefaultAlignComboBox = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextTipDefaultCreateTextKindComboBox = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextTipDefaultCreateDirectionComboBox = New System.Windows.Forms.ComboBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextTipDefaultCreateSizeYPieceCombo = New System.Windows.Forms.ComboBox
        Me.TextTipDefaultCreateSizeXPieceCombo = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextTipDefaultCreateCheckBox = New System.Windows.Forms.CheckBox
        Me.TextTipGroup = New System.Windows.Forms.GroupBox
        Me.CaptionForeColorButton = New System.Windows.Forms.Button
        Me.CaptionForeColorLabel = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.CaptionBackColorButton = New System.Windows.Forms.Button
        Me.CaptionBackColorLabel = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.CaptionFontButton = New System.Windows.Forms.Button
        Me.CaptionFontLabel = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.GateTipGroup = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GateFigureComboBox = New System.Windows.Forms.ComboBox
        Me.GateColorLabel = New System.Windows.Forms.Label
        Me.GateColorCall = New System.Windows.Forms.Button
        Me.RestoreDefaultButton = New System.Windows.Forms.Button
        Me.OKButton = New System.Windows.Forms.Button
        Me.CancelCloseButton = New System.Windows.Forms.Button
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.FileTipGroup.SuspendLayout()
        Me.TextTipGroup.SuspendLayout()
        Me.GateTipGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'TipSelectList
        '
        Me.TipSelectList.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TipSelectList.FormattingEnabled = True
        Me.TipSelectList.ItemHeight = 16
        Me.TipSelectList.Items.AddRange(New Object() {"ゲートチップ", "テキストチップ", "ファイルチップ"})
        Me.TipSelectList.Location = New System.Drawing.Point(7, 22)
        Me.TipSelectList.Name = "TipSelectList"
        Me.TipSelectList.Size = New System.Drawing.Size(108, 180)
        Me.TipSelectList.TabIndex = 0
        '
        'FileTipGroup
        '
        Me.FileTipGroup.Controls.Add(Me.TextTipDefaultAlignComboBox)
        Me.FileTipGroup.Controls.Add(Me.Label4)
        Me.FileTipGroup.Controls.Add(Me.TextTipDefaultCreateTextKindComboBox)
        Me.FileTipGroup.Controls.Add(Me.Label1)
        Me.FileTipGroup.Controls.Add(Me.TextTipDefaultCreateDirectionComboBox)
        Me.FileTipGroup.Controls.Add(Me.Label30)
        Me.FileTipGroup.Controls.Add(Me.Label6)
        Me.FileTipGroup.Controls.Add(Me.Label5)
        Me.FileTipGroup.Controls.Add(Me.TextTipDefaultCreateSizeYPieceCombo)
        Me.FileTipGroup.Controls.Add(Me.TextTipDefaultCreateSizeXPieceCombo)
        Me.FileTipGroup.Controls.Add(Me.Label7)
        Me.FileTipGroup.Controls.Add(Me.TextTipDefaultCreateCheckBox)
        Me.FileTipGroup.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FileTipGroup.ForeColor = System.Drawing.Color.Firebrick
        Me.FileTipGroup.Location = New System.Drawing.Point(121, 6)
        Me.FileTipGroup.Name = "FileTipGroup"
        Me.FileTipGroup.Size = New System.Drawing.Size(313, 196)
        Me.FileTipGroup.TabIndex = 1
        Me.FileTipGroup.TabStop = False
        Me.FileTipGroup.Text = "ファイルチップの既定"
        '
        'TextTipDefaultAlignComboBox
        '
        Me.TextTipDefaultAlignComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TextTipDefaultAlignComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextTipDefaultAlignComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextTipDefaultAlignComboBox.FormattingEnabled = True
        Me.TextTipDefaultAlignComboBox.Location = New System.Drawing.Point(115, 160)
        Me.TextTipDefaultAlignComboBox.Name = "TextTipDefaultAlignComboBox"
        Me.TextTipDefaultAlignComboBox.Size = New System.Drawing.Size(176, 20)
        Me.TextTipDefaultAlignComboBox.TabIndex = 37
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(32, 164)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 36
        Me.Label4.Text = "テキスト配置"
        '
        'TextTipDefaultCreateTextKindComboBox
        '
        Me.TextTipDefaultCreateTextKindComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TextTipDefaultCreateTextKindComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextTipDefaultCreateTextKindComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextTipDefaultCreateTextKindComboBox.FormattingEnabled = True
        Me.TextTipDefaultCreateTextKindComboBox.Location = New System.Drawing.Point(115, 128)
        Me.TextTipDefaultCreateTextKindComboBox.Name = "TextTipDefaultCreateTextKindComboBox"
        Me.TextTipDefaultCreateTextKindComboBox.Size = New System.Drawing.Size(176, 20)
        Me.TextTipDefaultCreateTextKindComboBox.TabIndex = 35
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(32, 132)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "初期値"
        '
        'TextTipDefaultCreateDirectionComboBox
        '
        Me.TextTipDefaultCreateDirectionComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TextTipDefaultCreateDirectionComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextTipDefaultCreateDirectionComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextTipDefaultCreateDirectionComboBox.FormattingEnabled = True
        Me.TextTipDefaultCreateDirectionComboBox.Location = New System.Drawing.Point(115, 58)
        Me.TextTipDefaultCreateDirectionComboBox.Name = "TextTipDefaultCreateDirectionComboBox"
        Me.TextTipDefaultCreateDirectionComboBox.Size = New System.Drawing.Size(176, 20)
        Me.TextTipDefaultCreateDirectionComboBox.TabIndex = 35
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(32, 62)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(53, 12)
        Me.Label30.TabIndex = 34
        Me.Label30.Text = "配置方向"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(203, 98)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 12)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "×  高さ"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(141, 98)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "幅"
        '
        'TextTipDefaultCreateSizeYPieceCombo
        '
        Me.TextTipDefaultCreateSizeYPieceCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TextTipDefaultCreateSizeYPieceCombo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextTipDefaultCreateSizeYPieceCombo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextTipDefaultCreateSizeYPieceCombo.FormattingEnabled = True
        Me.TextTipDefaultCreateSizeYPieceCombo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.TextTipDefaultCreateSizeYPieceCombo.Location = New System.Drawing.Point(254, 95)
        Me.TextTipDefaultCreateSizeYPieceCombo.Name = "TextTipDefaultCreateSizeYPieceCombo"
        Me.TextTipDefaultCreateSizeYPieceCombo.Size = New System.Drawing.Size(37, 20)
        Me.TextTipDefaultCreateSizeYPieceCombo.TabIndex = 13
        '
        'TextTipDefaultCreateSizeXPieceCombo
        '
        Me.TextTipDefaultCreateSizeXPieceCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TextTipDefaultCreateSizeXPieceCombo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextTipDefaultCreateSizeXPieceCombo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextTipDefaultCreateSizeXPieceCombo.FormattingEnabled = True
        Me.TextTipDefaultCreateSizeXPieceCombo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.TextTipDefaultCreateSizeXPieceCombo.Location = New System.Drawing.Point(160, 95)
        Me.TextTipDefaultCreateSizeXPieceCombo.Name = "TextTipDefaultCreateSizeXPieceCombo"
        Me.TextTipDefaultCreateSizeXPieceCombo.Size = New System.Drawing.Size(37, 20)
        Me.TextTipDefaultCreateSizeXPieceCombo.TabIndex = 12
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(29, 98)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 12)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "テキストチップの大きさ"
        '
        'TextTipDefaultCreateCheckBox
        '
        Me.TextTipDefaultCreateCheckBox.AutoSize = True
        Me.TextTipDefaultCreateCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextTipDefaultCreateCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextTipDefaultCreateCheckBox.Location = New System.Drawing.Point(6, 31)
        Me.TextTipDefaultCreateCheckBox.Name = "TextTipDefaultCreateCheckBox"
        Me.TextTipDefaultCreateCheckBox.Size = New System.Drawing.Size(274, 16)
        Me.TextTipDefaultCreateCheckBox.TabIndex = 0
        Me.TextTipDefaultCreateCheckBox.Text = "ファイルドロップ配置時にテキストチップを自動作成する"
        Me.TextTipDefaultCreateCheckBox.UseVisualStyleBackColor = True
        '
        'TextTipGroup
        '
        Me.TextTipGroup.Controls.Add(Me.CaptionForeColorButton)
        Me.TextTipGroup.Controls.Add(Me.CaptionForeColorLabel)
        Me.TextTipGroup.Controls.Add(Me.Label29)
        Me.TextTipGroup.Controls.Add(Me.CaptionBackColorButton)
        Me.TextTipGroup.Controls.Add(Me.CaptionBackColorLabel)
        Me.TextTipGroup.Controls.Add(Me.Label27)
        Me.TextTipGroup.Controls.Add(Me.CaptionFontButton)
        Me.TextTipGroup.Controls.Add(Me.CaptionFontLabel)
        Me.TextTipGroup.Controls.Add(Me.Label25)
        Me.TextTipGroup.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextTipGroup.ForeColor = System.Drawing.Color.Firebrick
        Me.TextTipGroup.Location = New System.Drawing.Point(82, 64)
        Me.TextTipGroup.Name = "TextTipGroup"
        Me.TextTipGroup.Size = New System.Drawing.Size(313, 180)
        Me.TextTipGroup.TabIndex = 2
        Me.TextTipGroup.TabStop = False
        Me.TextTipGroup.Text = "テキストチップの既定"
        '
        'CaptionForeColorButton
        '
        Me.CaptionForeColorButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionForeColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionForeColorButton.Location = New System.Drawing.Point(59, 104)
        Me.CaptionForeColorButton.Name = "CaptionForeColorButton"
        Me.CaptionForeColorButton.Size = New System.Drawing.Size(65, 32)
        Me.CaptionForeColorButton.TabIndex = 44
        Me.CaptionForeColorButton.Text = "選択"
        Me.CaptionForeColorButton.UseVisualStyleBackColor = True
        '
        'CaptionForeColorLabel
        '
        Me.CaptionForeColorLabel.AutoSize = True
        Me.CaptionForeColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionForeColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionForeColorLabel.Location = New System.Drawing.Point(130, 114)
        Me.CaptionForeColorLabel.Name = "CaptionForeColorLabel"
        Me.CaptionForeColorLabel.Size = New System.Drawing.Size(41, 12)
        Me.CaptionForeColorLabel.TabIndex = 43
        Me.CaptionForeColorLabel.Text = "背景色"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(10, 114)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(41, 12)
        Me.Label29.TabIndex = 42
        Me.Label29.Text = "前景色"
        '
        'CaptionBackColorButton
        '
        Me.CaptionBackColorButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionBackColorButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionBackColorButton.Location = New System.Drawing.Point(59, 66)
        Me.CaptionBackColorButton.Name = "CaptionBackColorButton"
        Me.CaptionBackColorButton.Size = New System.Drawing.Size(65, 32)
        Me.CaptionBackColorButton.TabIndex = 41
        Me.CaptionBackColorButton.Text = "選択"
        Me.CaptionBackColorButton.UseVisualStyleBackColor = True
        '
        'CaptionBackColorLabel
        '
        Me.CaptionBackColorLabel.AutoSize = True
        Me.CaptionBackColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionBackColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionBackColorLabel.Location = New System.Drawing.Point(130, 76)
        Me.CaptionBackColorLabel.Name = "CaptionBackColorLabel"
        Me.CaptionBackColorLabel.Size = New System.Drawing.Size(41, 12)
        Me.CaptionBackColorLabel.TabIndex = 40
        Me.CaptionBackColorLabel.Text = "背景色"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(10, 76)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(41, 12)
        Me.Label27.TabIndex = 39
        Me.Label27.Text = "背景色"
        '
        'CaptionFontButton
        '
        Me.CaptionFontButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionFontButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionFontButton.Location = New System.Drawing.Point(59, 28)
        Me.CaptionFontButton.Name = "CaptionFontButton"
        Me.CaptionFontButton.Size = New System.Drawing.Size(65, 32)
        Me.CaptionFontButton.TabIndex = 38
        Me.CaptionFontButton.Text = "選択"
        Me.CaptionFontButton.UseVisualStyleBackColor = True
        '
        'CaptionFontLabel
        '
        Me.CaptionFontLabel.AutoSize = True
        Me.CaptionFontLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionFontLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionFontLabel.Location = New System.Drawing.Point(130, 38)
        Me.CaptionFontLabel.Name = "CaptionFontLabel"
        Me.CaptionFontLabel.Size = New System.Drawing.Size(41, 12)
        Me.CaptionFontLabel.TabIndex = 37
        Me.CaptionFontLabel.Text = "背景色"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(10, 38)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(38, 12)
        Me.Label25.TabIndex = 36
        Me.Label25.Text = "フォント"
        '
        'GateTipGroup
        '
        Me.GateTipGroup.Controls.Add(Me.Label2)
        Me.GateTipGroup.Controls.Add(Me.Label3)
        Me.GateTipGroup.Controls.Add(Me.GateFigureComboBox)
        Me.GateTipGroup.Controls.Add(Me.GateColorLabel)
        Me.GateTipGroup.Controls.Add(Me.GateColorCall)
        Me.GateTipGroup.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GateTipGroup.ForeColor = System.Drawing.Color.Firebrick
        Me.GateTipGroup.Location = New System.Drawing.Point(27, 119)
        Me.GateTipGroup.Name = "GateTipGroup"
        Me.GateTipGroup.Size = New System.Drawing.Size(313, 180)
        Me.GateTipGroup.TabIndex = 3
        Me.GateTipGroup.TabStop = False
        Me.GateTipGroup.Text = "ゲートチップの既定"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 12)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "色"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(12, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 12)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "形状"
        '
        'GateFigureComboBox
        '
        Me.GateFigureComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.GateFigureComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GateFigureComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GateFigureComboBox.FormattingEnabled = True
        Me.GateFigureComboBox.Items.AddRange(New Object() {"三角形", "四角形", "五角形", "六角形", "八角形", "十角形", "十二角形", "円"})
        Me.GateFigureComboBox.Location = New System.Drawing.Point(55, 68)
        Me.GateFigureComboBox.Name = "GateFigureComboBox"
        Me.GateFigureComboBox.Size = New System.Drawing.Size(168, 20)
        Me.GateFigureComboBox.TabIndex = 11
        '
        'GateColorLabel
        '
        Me.GateColorLabel.AutoSize = True
        Me.GateColorLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GateColorLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GateColorLabel.Location = New System.Drawing.Point(115, 32)
        Me.GateColorLabel.Name = "GateColorLabel"
        Me.GateColorLabel.Size = New System.Drawing.Size(38, 12)
        Me.GateColorLabel.TabIndex = 10
        Me.GateColorLabel.Text = "Label7"
        '
        'GateColorCall
        '
        Me.GateColorCall.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GateColorCall.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GateColorCall.Location = New System.Drawing.Point(55, 24)
        Me.GateColorCall.Name = "GateColorCall"
        Me.GateColorCall.Size = New System.Drawing.Size(54, 28)
        Me.GateColorCall.TabIndex = 9
        Me.GateColorCall.Text = "指定"
        Me.GateColorCall.UseVisualStyleBackColor = True
        '
        'RestoreDefaultButton
        '
        Me.RestoreDefaultButton.Location = New System.Drawing.Point(7, 208)
        Me.RestoreDefaultButton.Name = "RestoreDefaultButton"
        Me.RestoreDefaultButton.Size = New System.Drawing.Size(88, 33)
        Me.RestoreDefaultButton.TabIndex = 6
        Me.RestoreDefaultButton.Text = "既定値に戻す"
        Me.RestoreDefaultButton.UseVisualStyleBackColor = True
        '
        'OKButton
        '
        Me.OKButton.Location = New System.Drawing.Point(252, 208)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(88, 33)
        Me.OKButton.TabIndex = 5
        Me.OKButton.Text = "OK"
        Me.OKButton.UseVisualStyleBackColor = True
        '
        'CancelCloseButton
        '
        Me.CancelCloseButton.Location = New System.Drawing.Point(346, 208)
        Me.CancelCloseButton.Name = "CancelCloseButton"
        Me.CancelCloseButton.Size = New System.Drawing.Size(88, 33)
        Me.CancelCloseButton.TabIndex = 4
        Me.CancelCloseButton.Text = "ｷｬﾝｾﾙ"
        Me.CancelCloseButton.UseVisualStyleBackColor = True
        '
        'TipDefaultForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(441, 245)
        Me.Controls.Add(Me.FileTipGroup)
        Me.Controls.Add(Me.GateTipGroup)
        Me.Controls.Add(Me.TextTipGroup)
        Me.Controls.Add(Me.OKButton)
        Me.Controls.Add(Me.RestoreDefaultButton)
        Me.Controls.Add(Me.CancelCloseButton)
        Me.Controls.Add(Me.TipSelectList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TipDefaultValueForm"
        Me.ShowInTaskbar = False
        Me.Text = "既定値の設定"
        Me.FileTipGroup.ResumeLayout(False)
        Me.FileTipGroup.PerformLayout()
        Me.TextTipGroup.ResumeLayout(False)
        Me.TextTipGroup.PerformLayout()
        Me.GateTipGroup.ResumeLayout(False)
        Me.GateTipGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TipSelectList As System.Windows.Forms.ListBox
    Friend WithEvents FileTipGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TextTipDefaultCreateCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextTipDefaultCreateSizeYPieceCombo As System.Windows.Forms.ComboBox
    Friend WithEvents TextTipDefaultCreateSizeXPieceCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextTipDefaultCreateDirectionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextTipGroup As System.Windows.Forms.GroupBox
    Friend WithEvents CaptionFontButton As System.Windows.Forms.Button
    Friend WithEvents CaptionFontLabel As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents CaptionForeColorButton As System.Windows.Forms.Button
    Friend WithEvents CaptionForeColorLabel As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents CaptionBackColorButton As System.Windows.Forms.Button
    Friend WithEvents CaptionBackColorLabel As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextTipDefaultCreateTextKindComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GateTipGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GateFigureComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents GateColorLabel As System.Windows.Forms.Label
    Friend WithEvents GateColorCall As System.Windows.Forms.Button
    Friend WithEvents TextTipDefaultAlignComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RestoreDefaultButton As System.Windows.Forms.Button
    Friend WithEvents OKButton As System.Windows.Forms.Button
    Friend WithEvents CancelCloseButton As System.Windows.Forms.Button
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
End Class
