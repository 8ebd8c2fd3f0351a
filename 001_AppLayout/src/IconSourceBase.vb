''' <summary>
''' A set of stock icon ids and the resource file that holds them.
''' </summary>
Public MustInherit Class IconSourceBase
    ''' <summary>A folder.</summary>
    Public MustOverride ReadOnly Property Folder() As Integer
    ''' <summary>The drive that holds the system folder.</summary>
    Public MustOverride ReadOnly Property SystemDrive() As Integer
    ''' <summary>A fixed drive.</summary>
    Public MustOverride ReadOnly Property FixedDrive() As Integer
    ''' <summary>A CD drive.</summary>
    Public MustOverride ReadOnly Property CDDrive() As Integer
    ''' <summary>A network drive.</summary>
    Public MustOverride ReadOnly Property NetworkDrive() As Integer
    ''' <summary>A removable drive.</summary>
    Public MustOverride ReadOnly Property RemovableDrive() As Integer
    ''' <summary>The music folder.</summary>
    Public MustOverride ReadOnly Property MusicFolder() As Integer
    ''' <summary>The documents folder.</summary>
    Public MustOverride ReadOnly Property DocumentsFolder() As Integer
    ''' <summary>The pictures folder.</summary>
    Public MustOverride ReadOnly Property PicturesFolder() As Integer
    ''' <summary>The favorites folder.</summary>
    Public MustOverride ReadOnly Property FavoritesFolder() As Integer
    ''' <summary>The desktop.</summary>
    Public MustOverride ReadOnly Property DesktopFolder() As Integer
    ''' <summary>The resource file that holds the ids.</summary>
    Public MustOverride ReadOnly Property ResourcePath() As String
End Class
