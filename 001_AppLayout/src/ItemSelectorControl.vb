''' <summary>
''' Base selector control that holds items by name and a current item. PrepareLayout is empty and
''' OnChanged only raises Changed; derived controls can override both.
''' </summary>
Public Class ItemSelectorControl

    Shared Property SharedDocument As AppSettings
    Overridable Property CurrentItem As NodeGraph

    Property ItemsByName As System.Collections.Generic.Dictionary(Of String, NodeGraph)

    Delegate Sub ChangedHandler()
    Event Changed As ChangedHandler

    Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    Overridable Sub PrepareLayout()

    End Sub

    Protected Overridable Sub OnChanged()
        RaiseEvent Changed()
    End Sub

End Class
