Imports App.Interop

''' <summary>
''' Extracts the icons the shell associates with files into an image list of one icon size.
''' </summary>
Public Class ShellIconExtractor
    Implements IDisposable

    Private ReadOnly _images As New ImageList With {.ColorDepth = ColorDepth.Depth32Bit}

    Public ReadOnly Property IconSize As AnchorMode

    Public Sub New(ByVal size As AnchorMode)
        IconSize = size
        ' Shell image-list sizes: small 16, large 32, extra large 48, jumbo 256 pixels.
        Dim pixels As Integer = 32
        Select Case size
            Case AnchorMode.小 : pixels = 16
            Case AnchorMode.i大きなアイコン : pixels = 48
            Case AnchorMode.i超大きなアイコン : pixels = 256
        End Select
        _images.ImageSize = New Size(pixels, pixels)
    End Sub

    Public ReadOnly Property ImageListHandle As IntPtr
        Get
            Return _images.Handle
        End Get
    End Property

    ''' <summary>Adds the icon associated with path and returns its index.</summary>
    Public Function AddIcon(ByVal path As String) As Integer
        Using icon As Icon = Icon.ExtractAssociatedIcon(path)
            _images.Images.Add(icon)
        End Using
        Return _images.Images.Count - 1
    End Function

    ''' <summary>Returns the icon at index, at this extractor's size.</summary>
    Public Function GetIcon(ByVal index As Integer) As Icon
        Return Icon.FromHandle(CType(_images.Images(index), Bitmap).GetHicon())
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        _images.Dispose()
    End Sub
End Class
