<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LayerTreeControl
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            Catalog = Nothing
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
        Me.components = New System.ComponentModel.Container()
        Me.LayerTree = New System.Windows.Forms.TreeView()
        Me.TreeImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'LayerTree
        '
        Me.LayerTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayerTree.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LayerTree.FullRowSelect = True
        Me.LayerTree.Location = New System.Drawing.Point(0, 0)
        Me.LayerTree.Name = "LayerTree"
        Me.LayerTree.Size = New System.Drawing.Size(273, 265)
        Me.LayerTree.TabIndex = 0
        '
        'TreeImageList
        '
        Me.TreeImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.TreeImageList.ImageSize = New System.Drawing.Size(32, 32)
        Me.TreeImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'LayersControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayerTree)
        Me.Name = "LayersControl"
        Me.Size = New System.Drawing.Size(273, 265)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayerTree As System.Windows.Forms.TreeView
    Friend WithEvents TreeImageList As System.Windows.Forms.ImageList
End Class
