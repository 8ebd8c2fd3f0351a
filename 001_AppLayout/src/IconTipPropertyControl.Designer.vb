<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class IconTipPropertyControl
    Inherits ItemSelectorControl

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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.WindowStateComboBox = New System.Windows.Forms.ComboBox
        Me.InitialDirectoryTextbox = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.CallInitialDirectory = New System.Windows.Forms.Button
        Me.CallFileExeButton = New System.Windows.Forms.Button
        Me.ArgumentTextbox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ExecuteFileTextBox = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CaptionTextBox = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ExtraLargeIconEnabledCheckBox = New System.Windows.Forms.CheckBox
        Me.LargeIconEnabledCheckBox = New System.Windows.Forms.CheckBox
        Me.SmallIconEnabledCheckBox = New System.Windows.Forms.CheckBox
        Me.CallExtraLargeIconButton = New System.Windows.Forms.Button
        Me.CallLargeIconButton = New System.Windows.Forms.Button
        Me.CallSmallIconButton = New System.Windows.Forms.Button
        Me.ExtraLargeIconFileNameTextbox = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.LargeIconFileNameTextbox = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.SmallIconFileNameTextbox = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PositionLabel = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.SizeYPieceCombo = New System.Windows.Forms.ComboBox
        Me.SizeXPieceCombo = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.WindowStateComboBox)
        Me.GroupBox2.Controls.Add(Me.InitialDirectoryTextbox)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.CallInitialDirectory)
        Me.GroupBox2.Controls.Add(Me.CallFileExeButton)
        Me.GroupBox2.Controls.Add(Me.ArgumentTextbox)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.ExecuteFileTextBox)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox2.Location = New System.Drawing.Point(3, 232)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(342, 171)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "機能"
        '
        'WindowStateComboBox
        '
        Me.WindowStateComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.WindowStateComboBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.WindowStateComboBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.WindowStateComboBox.FormattingEnabled = True
        Me.WindowStateComboBox.Items.AddRange(New Object() {"通常のウィンドウ", "最小化", "最大化"})
        Me.WindowStateComboBox.Location = New System.Drawing.Point(92, 139)
        Me.WindowStateComboBox.Name = "WindowStateComboBox"
        Me.WindowStateComboBox.Size = New System.Drawing.Size(212, 20)
        Me.WindowStateComboBox.TabIndex = 20
        '
        'InitialDirectoryTextbox
        '
        Me.InitialDirectoryTextbox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.InitialDirectoryTextbox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InitialDirectoryTextbox.Location = New System.Drawing.Point(8, 109)
        Me.InitialDirectoryTextbox.Name = "InitialDirectoryTextbox"
        Me.InitialDirectoryTextbox.Size = New System.Drawing.Size(296, 19)
        Me.InitialDirectoryTextbox.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(6, 142)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 12)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "実行時の大きさ"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(6, 94)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 12)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "作業フォルダ"
        '
        'CallInitialDirectory
        '
        Me.CallInitialDirectory.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CallInitialDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CallInitialDirectory.Location = New System.Drawing.Point(304, 104)
        Me.CallInitialDirectory.Name = "CallInitialDirectory"
        Me.CallInitialDirectory.Size = New System.Drawing.Size(32, 29)
        Me.CallInitialDirectory.TabIndex = 19
        Me.CallInitialDirectory.Text = "･･･"
        Me.CallInitialDirectory.UseVisualStyleBackColor = True
        '
        'CallFileExeButton
        '
        Me.CallFileExeButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CallFileExeButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CallFileExeButton.Location = New System.Drawing.Point(304, 30)
        Me.CallFileExeButton.Name = "CallFileExeButton"
        Me.CallFileExeButton.Size = New System.Drawing.Size(32, 29)
        Me.CallFileExeButton.TabIndex = 19
        Me.CallFileExeButton.Text = "･･･"
        Me.CallFileExeButton.UseVisualStyleBackColor = True
        '
        'ArgumentTextbox
        '
        Me.ArgumentTextbox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ArgumentTextbox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ArgumentTextbox.Location = New System.Drawing.Point(8, 72)
        Me.ArgumentTextbox.Name = "ArgumentTextbox"
        Me.ArgumentTextbox.Size = New System.Drawing.Size(296, 19)
        Me.ArgumentTextbox.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "引数"
        '
        'ExecuteFileTextBox
        '
        Me.ExecuteFileTextBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExecuteFileTextBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExecuteFileTextBox.Location = New System.Drawing.Point(8, 35)
        Me.ExecuteFileTextBox.Name = "ExecuteFileTextBox"
        Me.ExecuteFileTextBox.Size = New System.Drawing.Size(296, 19)
        Me.ExecuteFileTextBox.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 12)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "実行ファイル名"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CaptionTextBox)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.ExtraLargeIconEnabledCheckBox)
        Me.GroupBox1.Controls.Add(Me.LargeIconEnabledCheckBox)
        Me.GroupBox1.Controls.Add(Me.SmallIconEnabledCheckBox)
        Me.GroupBox1.Controls.Add(Me.CallExtraLargeIconButton)
        Me.GroupBox1.Controls.Add(Me.CallLargeIconButton)
        Me.GroupBox1.Controls.Add(Me.CallSmallIconButton)
        Me.GroupBox1.Controls.Add(Me.ExtraLargeIconFileNameTextbox)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.LargeIconFileNameTextbox)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.SmallIconFileNameTextbox)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.PositionLabel)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.SizeYPieceCombo)
        Me.GroupBox1.Controls.Add(Me.SizeXPieceCombo)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Firebrick
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(342, 223)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "外観"
        '
        'CaptionTextBox
        '
        Me.CaptionTextBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CaptionTextBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CaptionTextBox.Location = New System.Drawing.Point(95, 66)
        Me.CaptionTextBox.Name = "CaptionTextBox"
        Me.CaptionTextBox.Size = New System.Drawing.Size(209, 19)
        Me.CaptionTextBox.TabIndex = 22
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(24, 69)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(29, 12)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "表題"
        '
        'ExtraLargeIconEnabledCheckBox
        '
        Me.ExtraLargeIconEnabledCheckBox.AutoSize = True
        Me.ExtraLargeIconEnabledCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtraLargeIconEnabledCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExtraLargeIconEnabledCheckBox.Location = New System.Drawing.Point(8, 201)
        Me.ExtraLargeIconEnabledCheckBox.Name = "ExtraLargeIconEnabledCheckBox"
        Me.ExtraLargeIconEnabledCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.ExtraLargeIconEnabledCheckBox.TabIndex = 20
        Me.ExtraLargeIconEnabledCheckBox.UseVisualStyleBackColor = True
        '
        'LargeIconEnabledCheckBox
        '
        Me.LargeIconEnabledCheckBox.AutoSize = True
        Me.LargeIconEnabledCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LargeIconEnabledCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LargeIconEnabledCheckBox.Location = New System.Drawing.Point(8, 159)
        Me.LargeIconEnabledCheckBox.Name = "LargeIconEnabledCheckBox"
        Me.LargeIconEnabledCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.LargeIconEnabledCheckBox.TabIndex = 20
        Me.LargeIconEnabledCheckBox.UseVisualStyleBackColor = True
        '
        'SmallIconEnabledCheckBox
        '
        Me.SmallIconEnabledCheckBox.AutoSize = True
        Me.SmallIconEnabledCheckBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SmallIconEnabledCheckBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SmallIconEnabledCheckBox.Location = New System.Drawing.Point(8, 115)
        Me.SmallIconEnabledCheckBox.Name = "SmallIconEnabledCheckBox"
        Me.SmallIconEnabledCheckBox.Size = New System.Drawing.Size(15, 14)
        Me.SmallIconEnabledCheckBox.TabIndex = 20
        Me.SmallIconEnabledCheckBox.UseVisualStyleBackColor = True
        '
        'CallExtraLargeIconButton
        '
        Me.CallExtraLargeIconButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CallExtraLargeIconButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CallExtraLargeIconButton.Location = New System.Drawing.Point(304, 193)
        Me.CallExtraLargeIconButton.Name = "CallExtraLargeIconButton"
        Me.CallExtraLargeIconButton.Size = New System.Drawing.Size(32, 29)
        Me.CallExtraLargeIconButton.TabIndex = 19
        Me.CallExtraLargeIconButton.Text = "･･･"
        Me.CallExtraLargeIconButton.UseVisualStyleBackColor = True
        '
        'CallLargeIconButton
        '
        Me.CallLargeIconButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CallLargeIconButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CallLargeIconButton.Location = New System.Drawing.Point(304, 151)
        Me.CallLargeIconButton.Name = "CallLargeIconButton"
        Me.CallLargeIconButton.Size = New System.Drawing.Size(32, 29)
        Me.CallLargeIconButton.TabIndex = 19
        Me.CallLargeIconButton.Text = "･･･"
        Me.CallLargeIconButton.UseVisualStyleBackColor = True
        '
        'CallSmallIconButton
        '
        Me.CallSmallIconButton.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.CallSmallIconButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CallSmallIconButton.Location = New System.Drawing.Point(304, 107)
        Me.CallSmallIconButton.Name = "CallSmallIconButton"
        Me.CallSmallIconButton.Size = New System.Drawing.Size(32, 29)
        Me.CallSmallIconButton.TabIndex = 19
        Me.CallSmallIconButton.Text = "･･･"
        Me.CallSmallIconButton.UseVisualStyleBackColor = True
        '
        'ExtraLargeIconFileNameTextbox
        '
        Me.ExtraLargeIconFileNameTextbox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ExtraLargeIconFileNameTextbox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExtraLargeIconFileNameTextbox.Location = New System.Drawing.Point(26, 198)
        Me.ExtraLargeIconFileNameTextbox.Name = "ExtraLargeIconFileNameTextbox"
        Me.ExtraLargeIconFileNameTextbox.Size = New System.Drawing.Size(278, 19)
        Me.ExtraLargeIconFileNameTextbox.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(24, 183)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(179, 12)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "アイコンファイル名（256ピクセルぐらい）"
        '
        'LargeIconFileNameTextbox
        '
        Me.LargeIconFileNameTextbox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LargeIconFileNameTextbox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LargeIconFileNameTextbox.Location = New System.Drawing.Point(26, 156)
        Me.LargeIconFileNameTextbox.Name = "LargeIconFileNameTextbox"
        Me.LargeIconFileNameTextbox.Size = New System.Drawing.Size(278, 19)
        Me.LargeIconFileNameTextbox.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(24, 141)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(173, 12)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "アイコンファイル名（48ピクセルぐらい）"
        '
        'SmallIconFileNameTextbox
        '
        Me.SmallIconFileNameTextbox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SmallIconFileNameTextbox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SmallIconFileNameTextbox.Location = New System.Drawing.Point(26, 112)
        Me.SmallIconFileNameTextbox.Name = "SmallIconFileNameTextbox"
        Me.SmallIconFileNameTextbox.Size = New System.Drawing.Size(278, 19)
        Me.SmallIconFileNameTextbox.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(24, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(173, 12)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "アイコンファイル名（32ピクセルぐらい）"
        '
        'PositionLabel
        '
        Me.PositionLabel.AutoSize = True
        Me.PositionLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.PositionLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PositionLabel.Location = New System.Drawing.Point(93, 17)
        Me.PositionLabel.Name = "PositionLabel"
        Me.PositionLabel.Size = New System.Drawing.Size(29, 12)
        Me.PositionLabel.TabIndex = 12
        Me.PositionLabel.Text = "位置"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(24, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 12)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "位置"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(155, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 12)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "×  高さ"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(93, 41)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "幅"
        '
        'SizeYPieceCombo
        '
        Me.SizeYPieceCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SizeYPieceCombo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SizeYPieceCombo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SizeYPieceCombo.FormattingEnabled = True
        Me.SizeYPieceCombo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.SizeYPieceCombo.Location = New System.Drawing.Point(204, 38)
        Me.SizeYPieceCombo.Name = "SizeYPieceCombo"
        Me.SizeYPieceCombo.Size = New System.Drawing.Size(37, 20)
        Me.SizeYPieceCombo.TabIndex = 8
        '
        'SizeXPieceCombo
        '
        Me.SizeXPieceCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SizeXPieceCombo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SizeXPieceCombo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SizeXPieceCombo.FormattingEnabled = True
        Me.SizeXPieceCombo.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.SizeXPieceCombo.Location = New System.Drawing.Point(112, 38)
        Me.SizeXPieceCombo.Name = "SizeXPieceCombo"
        Me.SizeXPieceCombo.Size = New System.Drawing.Size(37, 20)
        Me.SizeXPieceCombo.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(24, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 12)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "大きさ"
        '
        'IconTipProperty
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "IconTipProperty"
        Me.Size = New System.Drawing.Size(348, 406)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PositionLabel As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents SizeYPieceCombo As System.Windows.Forms.ComboBox
    Friend WithEvents SizeXPieceCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SmallIconFileNameTextbox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents InitialDirectoryTextbox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ArgumentTextbox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ExecuteFileTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ExtraLargeIconEnabledCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents LargeIconEnabledCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SmallIconEnabledCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents CallExtraLargeIconButton As System.Windows.Forms.Button
    Friend WithEvents CallLargeIconButton As System.Windows.Forms.Button
    Friend WithEvents CallSmallIconButton As System.Windows.Forms.Button
    Friend WithEvents ExtraLargeIconFileNameTextbox As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LargeIconFileNameTextbox As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CallInitialDirectory As System.Windows.Forms.Button
    Friend WithEvents CallFileExeButton As System.Windows.Forms.Button
    Friend WithEvents CaptionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents WindowStateComboBox As System.Windows.Forms.ComboBox

End Class
