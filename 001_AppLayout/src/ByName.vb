''' <summary>
''' Ids for icons paired with ResourcePath in this class. Each is negative because
''' LoadIconHandle reads a negative Which as the resource id -Which and skips enumeration, so -30
''' looks up group id 30. A value of 0 or more would be taken as a list position instead.
''' </summary>
Public Class ImageResourceIds
    Inherits IconSourceBase

    Public Sub New()
    End Sub

    Public Overrides ReadOnly Property Folder() As Integer
        Get
            Return -30
        End Get
    End Property

    Public Overrides ReadOnly Property SystemDrive() As Integer
        Get
            Return -183
        End Get
    End Property

    Public Overrides ReadOnly Property FixedDrive() As Integer
        Get
            Return -115
        End Get
    End Property

    Public Overrides ReadOnly Property CDDrive() As Integer
        Get
            Return -4
        End Get
    End Property

    Public Overrides ReadOnly Property NetworkDrive() As Integer
        Get
            Return -32
        End Get
    End Property

    Public Overrides ReadOnly Property RemovableDrive() As Integer
        Get
            Return -108
        End Get
    End Property

    Public Overrides ReadOnly Property MusicFolder() As Integer
        Get
            Return -113
        End Get
    End Property

    Public Overrides ReadOnly Property DocumentsFolder() As Integer
        Get
            Return -33
        End Get
    End Property

    Public Overrides ReadOnly Property PicturesFolder() As Integer
        Get
            Return -112
        End Get
    End Property

    Public Overrides ReadOnly Property FavoritesFolder() As Integer
        Get
            Return -35
        End Get
    End Property

    Public Overrides ReadOnly Property DesktopFolder() As Integer
        Get
            Return -36
        End Get
    End Property

    Public Overrides ReadOnly Property ResourcePath() As String
        Get
            ' Built from the system folder so LoadLibraryEx receives a full path.
            Return System.Environment.GetFolderPath(System.Environment.SpecialFolder.System) & "\imageres.dll"
        End Get
    End Property
End Class
''' <summary>
''' Same property names as ImageResourceIds but different ids, so an id is only meaningful with
''' ResourcePath from this class.
''' </summary>
Public Class ShellResourceIds
    Inherits IconSourceBase

    Public Sub New()
    End Sub

    Public Overrides ReadOnly Property Folder() As Integer
        Get
            Return -5
        End Get
    End Property

    Public Overrides ReadOnly Property SystemDrive() As Integer
        Get
            Return -35
        End Get
    End Property

    Public Overrides ReadOnly Property FixedDrive() As Integer
        Get
            Return -173
        End Get
    End Property

    Public Overrides ReadOnly Property CDDrive() As Integer
        Get
            ' Folder returns -5 too, so both properties load the same shell32.dll icon.
            Return -5
        End Get
    End Property

    Public Overrides ReadOnly Property NetworkDrive() As Integer
        Get
            Return -9
        End Get
    End Property

    Public Overrides ReadOnly Property RemovableDrive() As Integer
        Get
            Return -237
        End Get
    End Property

    Public Overrides ReadOnly Property MusicFolder() As Integer
        Get
            Return -236
        End Get
    End Property

    Public Overrides ReadOnly Property DocumentsFolder() As Integer
        Get
            Return -10
        End Get
    End Property

    Public Overrides ReadOnly Property PicturesFolder() As Integer
        Get
            Return -235
        End Get
    End Property

    Public Overrides ReadOnly Property FavoritesFolder() As Integer
        Get
            Return -8
        End Get
    End Property

    Public Overrides ReadOnly Property DesktopFolder() As Integer
        Get
            Return -9
        End Get
    End Property

    Public Overrides ReadOnly Property ResourcePath() As String
        Get
            Return System.Environment.GetFolderPath(System.Environment.SpecialFolder.System) & "\shell32.dll"
        End Get
    End Property
End Class
