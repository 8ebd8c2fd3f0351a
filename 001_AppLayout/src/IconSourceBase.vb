Imports System.Reflection

''' <summary>
''' A set of stock icon ids and the resource file that holds them. daf to dap are the subclass's
''' Integer properties in the order it declares them, daq its String property (the file's path).
''' </summary>
Public MustInherit Class IconSourceBase
    Private Function Ids() As PropertyInfo()
        Return Me.GetType().GetProperties(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly) _
            .OrderBy(Function(p) p.MetadataToken).ToArray()
    End Function

    Private Function Id(ByVal index As Integer) As Integer
        Return CInt(Ids().Where(Function(p) p.PropertyType Is GetType(Integer))(index).GetValue(Me, Nothing))
    End Function

    ''' <summary>A folder.</summary>
    Public ReadOnly Property daf As Integer
        Get
            Return Id(0)
        End Get
    End Property
    ''' <summary>The drive that holds the system folder.</summary>
    Public ReadOnly Property dag As Integer
        Get
            Return Id(1)
        End Get
    End Property
    ''' <summary>A fixed drive.</summary>
    Public ReadOnly Property dah As Integer
        Get
            Return Id(2)
        End Get
    End Property
    ''' <summary>A CD drive.</summary>
    Public ReadOnly Property dai As Integer
        Get
            Return Id(3)
        End Get
    End Property
    ''' <summary>A network drive.</summary>
    Public ReadOnly Property daj As Integer
        Get
            Return Id(4)
        End Get
    End Property
    ''' <summary>A removable drive.</summary>
    Public ReadOnly Property dak As Integer
        Get
            Return Id(5)
        End Get
    End Property
    ''' <summary>The music folder.</summary>
    Public ReadOnly Property dal As Integer
        Get
            Return Id(6)
        End Get
    End Property
    ''' <summary>The documents folder.</summary>
    Public ReadOnly Property dam As Integer
        Get
            Return Id(7)
        End Get
    End Property
    ''' <summary>The pictures folder.</summary>
    Public ReadOnly Property dan As Integer
        Get
            Return Id(8)
        End Get
    End Property
    ''' <summary>The favorites folder.</summary>
    Public ReadOnly Property dao As Integer
        Get
            Return Id(9)
        End Get
    End Property
    ''' <summary>The desktop.</summary>
    Public ReadOnly Property dap As Integer
        Get
            Return Id(10)
        End Get
    End Property
    ''' <summary>The resource file that holds the ids.</summary>
    Public ReadOnly Property daq As String
        Get
            Return CStr(Ids().First(Function(p) p.PropertyType Is GetType(String)).GetValue(Me, Nothing))
        End Get
    End Property
End Class
