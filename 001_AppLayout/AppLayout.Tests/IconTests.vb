''' <summary>
''' Builds IconItem chips straight from files in the temp folder and checks the picture each shows
''' at size 32: an image file's own pixels, a shell icon shared through the theme's thumbnail cache,
''' an icon of its own for an extension in the link table, or the folder placeholder for a missing
''' file. TempFile only makes a unique path, WrittenFile also writes a small file there, and Loaded
''' builds the chip and calls MarkDeleted on it before it is read.
''' </summary>
Public Class IconTests
    Private Shared Function TempFile(ByVal extension As String) As String
        Return Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & extension)
    End Function

    Private Shared Function WrittenFile(ByVal extension As String) As String
        Dim written As String = TempFile(extension)
        File.WriteAllText(written, "x")
        Return written
    End Function

    Private Shared Function Loaded(ByVal path As String) As IconItem
        Dim chip As New IconItem(path)
        chip.MarkDeleted()
        Return chip
    End Function

    <Fact>
    Public Sub AnImageFileShowsAsItsOwnPicture()
        Using host As TrayHost = Running.Start()
            Dim png As String = TempFile(".png")
            Using picture As New Bitmap(64, 64)
                Using g As Graphics = Graphics.FromImage(picture)
                    g.Clear(Color.Red)
                End Using
                picture.Save(png, Imaging.ImageFormat.Png)
            End Using
            ' The 64-pixel red image is read back at size 32; the centre pixel must stay red.
            Dim shown As Bitmap = Loaded(png)(32)
            Assert.Equal(Color.Red.ToArgb(), shown.GetPixel(shown.Width \ 2, shown.Height \ 2).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub AnyOtherFileShowsItsShellIconSharedThroughTheCache()
        Using host As TrayHost = Running.Start()
            Dim text As String = WrittenFile(".txt")
            Dim chip As IconItem = Loaded(text)
            ' A text file gets something other than the placeholder, and that picture is one of
            ' the cache's entries.
            Assert.NotSame(IconResources.FolderIcon, chip(32))
            Assert.Contains(chip(32), DiagramElement.Theme.ThumbnailCache.Values)
            Dim other As String = WrittenFile(".txt")
            ' A second text file gets the very same Bitmap object, so the picture is shared per
            ' extension through the cache.
            Assert.Same(chip(32), Loaded(other)(32))
        End Using
    End Sub

    <Fact>
    Public Sub AnExtensionInTheLinkTableGetsAnIconOfItsOwn()
        Using host As TrayHost = Running.Start()
            Dim program As String = WrittenFile(".exe")
            Dim chip As IconItem = Loaded(program)
            ' An .exe file's picture is kept out of the shared cache.
            Assert.DoesNotContain(chip(32), DiagramElement.Theme.ThumbnailCache.Values)
        End Using
    End Sub

    <Fact>
    Public Sub AMissingFileShowsThePlaceholder()
        Using host As TrayHost = Running.Start()
            ' A path with no file behind it shows the placeholder object itself.
            Assert.Same(IconResources.FolderIcon, Loaded(TempFile(".txt"))(32))
        End Using
    End Sub
End Class
