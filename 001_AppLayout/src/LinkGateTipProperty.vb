''' <summary>
''' Property panel for one gate chip (GradientShape): the layer it leads to, and the mode in which
''' a click on the canvas picks the target cell in that layer.
''' </summary>
Public Class LinkGateTipProperty
    Inherits ItemSelectorControl

    ''' <summary>
    ''' Raised only when the user picks a layer. Layers that PrepareLayout fills in are held back by
    ''' isLoading.
    ''' </summary>
    Public Event LinkTipSelected(ByVal targetLayer As NodeGraph)
    Public Event ShootLinkChanged(ByVal isChecked As Boolean, ByVal targetLayer As NodeGraph)

    Private ReadOnly LayerComboBox As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .DisplayMember = "Title", .Location = New Point(8, 28), .Width = 200}
    Private ReadOnly ShootLinkCheckBox As New CheckBox With {.Text = "リンク先の位置を選ぶ", .Location = New Point(8, 60), .AutoSize = True}
    ''' <summary>
    ''' Set while PrepareLayout refills and reselects the combo box, so that those programmatic
    ''' selection changes raise neither LinkTipSelected nor OnChanged.
    ''' </summary>
    Private isLoading As Boolean = False

    Public Sub New()
        Me.Controls.Add(New Label With {.Text = "リンク先レイヤー", .Location = New Point(8, 8), .AutoSize = True})
        Me.Controls.Add(Me.LayerComboBox)
        Me.Controls.Add(Me.ShootLinkCheckBox)
        AddHandler Me.LayerComboBox.SelectedIndexChanged, AddressOf OnLayerSelected
        AddHandler Me.ShootLinkCheckBox.CheckedChanged, AddressOf OnShootLinkChanged
    End Sub

    Public Property ShootLinkChecked As Boolean
        Get
            Return Me.ShootLinkCheckBox.Checked
        End Get
        Set(ByVal value As Boolean)
            Me.ShootLinkCheckBox.Checked = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing when no item is loaded or the focused chip is not a GradientShape. PrepareLayout and
    ''' OnShootLinkChanged then do nothing.
    ''' </summary>
    Private ReadOnly Property Gate As GradientShape
        Get
            If Me.CurrentItem Is Nothing Then Return Nothing
            Return TryCast(Me.CurrentItem.Focus, GradientShape)
        End Get
    End Property

    Public Overrides Sub PrepareLayout()
        MyBase.PrepareLayout()
        If Me.Gate Is Nothing OrElse Me.ItemsByName Is Nothing Then Return
        Me.isLoading = True
        Me.LayerComboBox.Items.Clear()
        Me.LayerComboBox.Items.AddRange(Me.ItemsByName.Values.ToArray())
        Me.LayerComboBox.SelectedItem = Me.Gate.EndPort
        ' Picking a target cell needs a target layer, so the check box stays disabled until the
        ' gate has an EndPort.
        Me.ShootLinkCheckBox.Enabled = Me.Gate.EndPort IsNot Nothing
        Me.isLoading = False
    End Sub

    Private Sub OnLayerSelected(ByVal sender As Object, ByVal e As EventArgs)
        If Me.isLoading OrElse Me.LayerComboBox.SelectedIndex < 0 Then Return
        RaiseEvent LinkTipSelected(CType(Me.LayerComboBox.SelectedItem, NodeGraph))
        Me.OnChanged()
    End Sub

    Private Sub OnShootLinkChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' The check passes on with the gate's current end layer. A change, including one made
        ' through ShootLinkChecked, is dropped while there is no gate or target layer.
        If Me.Gate Is Nothing OrElse Me.Gate.EndPort Is Nothing Then Return
        RaiseEvent ShootLinkChanged(Me.ShootLinkCheckBox.Checked, Me.Gate.EndPort)
    End Sub
End Class
