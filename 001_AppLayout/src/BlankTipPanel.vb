''' <summary>
''' Property panel shown while no chip is focused: it has nothing to edit.
''' </summary>
Public Class BlankTipPanel
    Inherits ItemSelectorControl
End Class
