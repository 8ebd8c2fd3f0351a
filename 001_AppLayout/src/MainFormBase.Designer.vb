<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainFormBase
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            If e AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            If Not CurrentEffect Is Nothing Then
                CurrentEffect = Nothing
            End If
            _pendingLink = Nothing
            If Not NodeHistory Is Nothing Then
                NodeHistory.Clear()
                NodeHistory = Nothing
            End If
            If Not IconLayer Is Nothing Then
                IconLayer.Dispose()
                IconLayer = Nothing
            End If
        Finally
            MyBase.Dispose(e)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.EffectTimer = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'EffectTimer
        '
        Me.EffectTimer.Interval = 30
        '
        'MainFormBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.DoubleBuffered = True
        Me.Name = "MainFormBase"
        Me.Text = "MainFormBase"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents EffectTimer As System.Windows.Forms.Timer

End Class
