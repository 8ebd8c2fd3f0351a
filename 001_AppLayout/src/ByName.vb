''' <summary>
''' Ids for icons paired with ImageResourcePath in this class. Each is negative because
''' LoadIconHandle reads a negative Which as the resource id -Which and skips enumeration, so -30
''' looks up group id 30. A value of 0 or more would be taken as a list position instead.
''' </summary>
Public Class ImageResourceIds
    Inherits IconSourceBase

    Public Sub New()
    End Sub

    Public ReadOnly Property AudioFiles() As Integer
        Get
            Return -30
        End Get
    End Property

    Public ReadOnly Property ImageIconId02() As Integer
        Get
            Return -183
        End Get
    End Property

    Public ReadOnly Property ImageIconId03() As Integer
        Get
            Return -115
        End Get
    End Property

    Public ReadOnly Property DoNotEnter() As Integer
        Get
            Return -4
        End Get
    End Property

    Public ReadOnly Property ImageIconId05() As Integer
        Get
            Return -32
        End Get
    End Property

    Public ReadOnly Property Downloads() As Integer
        Get
            Return -108
        End Get
    End Property

    Public ReadOnly Property ImageIconId07() As Integer
        Get
            Return -113
        End Get
    End Property

    Public ReadOnly Property ImageIconId08() As Integer
        Get
            Return -33
        End Get
    End Property

    Public ReadOnly Property ImageIconId09() As Integer
        Get
            Return -112
        End Get
    End Property

    Public ReadOnly Property ImageIconId10() As Integer
        Get
            Return -35
        End Get
    End Property

    Public ReadOnly Property ImageIconId11() As Integer
        Get
            Return -36
        End Get
    End Property

    Public ReadOnly Property ImageResourcePath() As String
        Get
            ' Built from the system folder so LoadLibraryEx receives a full path.
            Return System.Environment.GetFolderPath(System.Environment.SpecialFolder.System) & "\imageres.dll"
        End Get
    End Property
End Class
''' <summary>
''' Same property names as ImageResourceIds but different ids, so an id is only meaningful with
''' ShellResourcePath from this class.
''' </summary>
Public Class ShellResourceIds
    Inherits IconSourceBase

    Public Sub New()
    End Sub

    Public ReadOnly Property AudioFiles() As Integer
        Get
            Return -5
        End Get
    End Property

    Public ReadOnly Property ShellIconId02() As Integer
        Get
            ' -35 is also ImageResourceIds.ImageIconId10. The icon cache keys on Which and size
            ' only, so whichever of the two loads first is returned for both.
            Return -35
        End Get
    End Property

    Public ReadOnly Property ShellIconId03() As Integer
        Get
            Return -173
        End Get
    End Property

    Public ReadOnly Property DoNotEnter() As Integer
        Get
            ' AudioFiles returns -5 too, so both properties load the same shell32.dll icon.
            Return -5
        End Get
    End Property

    Public ReadOnly Property ShellIconId05() As Integer
        Get
            Return -9
        End Get
    End Property

    Public ReadOnly Property Downloads() As Integer
        Get
            Return -237
        End Get
    End Property

    Public ReadOnly Property ShellIconId07() As Integer
        Get
            Return -236
        End Get
    End Property

    Public ReadOnly Property ShellIconId08() As Integer
        Get
            Return -10
        End Get
    End Property

    Public ReadOnly Property ShellIconId09() As Integer
        Get
            Return -235
        End Get
    End Property

    Public ReadOnly Property ShellIconId10() As Integer
        Get
            Return -8
        End Get
    End Property

    Public ReadOnly Property ShellIconId11() As Integer
        Get
            Return -9
        End Get
    End Property

    Public ReadOnly Property ShellResourcePath() As String
        Get
            Return System.Environment.GetFolderPath(System.Environment.SpecialFolder.System) & "\shell32.dll"
        End Get
    End Property
End Class
