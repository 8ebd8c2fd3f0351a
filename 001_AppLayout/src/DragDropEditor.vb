''' <summary>
''' Property panel shown while a dropped file or link waits on an empty cell: it has nothing to edit.
''' </summary>
Public Class DragDropEditor
    Inherits ItemSelectorControl
End Class
