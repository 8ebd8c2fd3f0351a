''' <summary>
''' The stock bitmaps chips draw with, read from the shared settings (DiagramElement.Theme). A
''' stock bitmap the settings don't hold yet is a plain grey placeholder (the blank one stays
''' empty), kept in the settings so that their Dispose frees it.
''' </summary>
Public Class IconResources

    Private Shared Function Stock(ByVal getIcon As Func(Of AppSettings, Bitmap), ByVal setIcon As Action(Of AppSettings, Bitmap), Optional ByVal blank As Boolean = False) As Bitmap
        If getIcon(DiagramElement.Theme) Is Nothing Then
            Dim placeholder As New Bitmap(32, 32)
            If Not blank Then
                Using g As Graphics = Graphics.FromImage(placeholder)
                    g.FillRectangle(Brushes.Gray, 2, 2, 28, 28)
                    g.DrawRectangle(Pens.Gainsboro, 2, 2, 27, 27)
                End Using
            End If
            setIcon(DiagramElement.Theme, placeholder)
        End If
        Return getIcon(DiagramElement.Theme)
    End Function

    ''' <summary>A chip whose icons could not be loaded, as a folder's stock icons can't here.</summary>
    Public Shared ReadOnly Property FolderIcon As Bitmap
        Get
            Return Stock(Function(s) s.FolderIcon, Sub(s, b) s.FolderIcon = b)
        End Get
    End Property
    ''' <summary>A chip with no bitmap at all.</summary>
    Public Shared ReadOnly Property BlankIcon As Bitmap
        Get
            Return Stock(Function(s) s.BlankIcon, Sub(s, b) s.BlankIcon = b, True)
        End Get
    End Property
    ''' <summary>The ring menu's Backward command.</summary>
    Public Shared ReadOnly Property BackwardIcon As Bitmap
        Get
            Return Stock(Function(s) s.BackwardIcon, Sub(s, b) s.BackwardIcon = b)
        End Get
    End Property
    ''' <summary>The ring menu's Explorer command.</summary>
    Public Shared ReadOnly Property ExplorerIcon As Bitmap
        Get
            Return Stock(Function(s) s.ExplorerIcon, Sub(s, b) s.ExplorerIcon = b)
        End Get
    End Property
    ''' <summary>The ring menu's GotoConfig command.</summary>
    Public Shared ReadOnly Property ContextIcon As Bitmap
        Get
            Return Stock(Function(s) s.ContextIcon, Sub(s, b) s.ContextIcon = b)
        End Get
    End Property
    ''' <summary>The ring menu's ShowProperty command.</summary>
    Public Shared ReadOnly Property FileIcon As Bitmap
        Get
            Return Stock(Function(s) s.FileIcon, Sub(s, b) s.FileIcon = b)
        End Get
    End Property
    ''' <summary>The ring menu's RefreshDynamicFolderIcon command.</summary>
    Public Shared ReadOnly Property ExtendIcon As Bitmap
        Get
            Return Stock(Function(s) s.ExtendIcon, Sub(s, b) s.ExtendIcon = b)
        End Get
    End Property
    ''' <summary>The ring menu's MoveStartPosition command.</summary>
    Public Shared ReadOnly Property VanishIcon As Bitmap
        Get
            Return Stock(Function(s) s.VanishIcon, Sub(s, b) s.VanishIcon = b)
        End Get
    End Property
End Class
