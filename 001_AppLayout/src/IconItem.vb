' Represents one icon on a diagram for a file, folder, drive or built-in command, loading its
' images at up to three sizes and drawing the best fit. Constructors record the path and icon
' paths through InitializeItem, and MarkDeleted triggers LoadBitmaps, which fills the public
' Bitmaps list in small, medium, large order. The images come from image-file thumbnails, stock
' drive and folder icons, or shell icons cached per extension in Theme.ThumbnailCache. Paint sizes
' a rectangle from Bounds and IconScale, asks BitmapForSize for the closest entry, keeps the
' aspect ratio through ComputeFitRect and marks folder corners. ReleaseBitmaps disposes only
' bitmaps the item owns, leaving cached and resource images alive.
Imports App.Interop

Public Class IconItem
    Inherits DiagramElement

    ''' <summary>
    ''' Set only through DirectoryPath or InitializeItem; the setter also decides _isFolder from the
    ''' file system.
    ''' </summary>
    Private _directoryPath As String
    Private _arguments As String
    Private _parentDirectory As String
    Private _displayName As String
    ''' <summary>
    ''' Multiplies the drawn size in Paint, so 1 draws at the full Bounds and 0.8 at 80 percent;
    ''' every constructor starts it at 1.
    ''' </summary>
    Private _iconScale As Double
    ''' <summary>
    ''' The three icon paths each start as the item's own path; a path that is an image file yields
    ''' a thumbnail, anything else a shell or stock icon.
    ''' </summary>
    Private _smallIconPath As String
    Private _mediumIconPath As String
    Private _largeIconPath As String
    ''' <summary>
    ''' Together with the matching path, each flag controls whether LoadBitmaps loads that size at
    ''' all; all three start True.
    ''' </summary>
    Private _useSmallIcon As Boolean
    Private _useMediumIcon As Boolean
    Private _useLargeIcon As Boolean
    Private _windowStyle As ProcessWindowStyle
    ''' <summary>
    ''' True for existing directories and drive roots, or forced by the kind passed to
    ''' InitializeItem; it selects stock icons in LoadShellIcon and the corner marks in Paint.
    ''' </summary>
    Private _isFolder As Boolean
    ''' <summary>
    ''' Filled in ascending size order by LoadBitmaps, which BitmapForSize relies on; entries can be
    ''' shared with Theme.ThumbnailCache, IconResources or a clone.
    ''' </summary>
    Public Bitmaps As List(Of Bitmap)

    ''' <summary>
    ''' Command items are told apart by Text; setting one of the listed names appends that command's
    ''' resource image, and any other text adds nothing.
    ''' </summary>
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            ' Returning on an unchanged value keeps repeated assignment from appending the same
            ' image twice.
            If MyBase.Text = value Then Return
            MyBase.Text = value

            Select Case MyBase.Text
                Case "Backward"
                    Bitmaps.Add(IconResources.BackwardIcon)
                Case "Explorer"
                    Bitmaps.Add(IconResources.ExplorerIcon)
                Case "GotoConfig"
                    Bitmaps.Add(IconResources.ContextIcon)
                Case "ShowProperty"
                    Bitmaps.Add(IconResources.FileIcon)
                Case "RefreshDynamicFolderIcon"
                    Bitmaps.Add(IconResources.ExtendIcon)
                Case "MoveStartPosition"
                    Bitmaps.Add(IconResources.VanishIcon)
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Any changed value is re-tested: "C:\Data", if it exists, gives True, while "C:\notes.txt"
    ''' gives False because it is not a directory and its root "C:\" differs from it.
    ''' </summary>
    Public Property DirectoryPath() As String
        Get
            Return _directoryPath
        End Get
        Set(value As String)
            If _directoryPath = value Then
                ' The same value keeps the flag it has.
            ElseIf Not System.IO.Directory.Exists(value) AndAlso
               value <> System.IO.Directory.GetDirectoryRoot(value) Then
                _isFolder = False

            Else
                _isFolder = True
            End If

            _directoryPath = value
        End Set
    End Property

    Public Property Arguments() As String
        Get
            Return _arguments
        End Get
        Set(value As String)
            _arguments = value
        End Set
    End Property

    Public Property ParentDirectory() As String
        Get
            Return _parentDirectory
        End Get
        Set(value As String)
            _parentDirectory = value
        End Set
    End Property

    Public Property DisplayName() As String
        Get
            Return _displayName
        End Get
        Set(value As String)
            _displayName = value
        End Set
    End Property

    Public Property IconScale() As Double
        Get
            Return _iconScale
        End Get
        Set(value As Double)
            _iconScale = value
        End Set
    End Property

    Public Property SmallIconPath() As String
        Get
            Return _smallIconPath
        End Get
        Set(value As String)
            _smallIconPath = value
        End Set
    End Property

    Public Property MediumIconPath() As String
        Get
            Return _mediumIconPath
        End Get
        Set(value As String)
            _mediumIconPath = value
        End Set
    End Property

    Public Property LargeIconPath() As String
        Get
            Return _largeIconPath
        End Get
        Set(value As String)
            _largeIconPath = value
        End Set
    End Property

    Public Property UseSmallIcon() As Boolean
        Get
            Return _useSmallIcon
        End Get
        Set(value As Boolean)
            _useSmallIcon = value
        End Set
    End Property

    Public Property UseMediumIcon() As Boolean
        Get
            Return _useMediumIcon
        End Get
        Set(value As Boolean)
            _useMediumIcon = value
        End Set
    End Property

    Public Property UseLargeIcon() As Boolean
        Get
            Return _useLargeIcon
        End Get
        Set(value As Boolean)
            _useLargeIcon = value
        End Set
    End Property

    Public Property WindowStyle() As System.Diagnostics.ProcessWindowStyle
        Get
            Return _windowStyle
        End Get
        Set(value As System.Diagnostics.ProcessWindowStyle)
            _windowStyle = value
        End Set
    End Property

    Public Overrides Sub Dispose()
        MyBase.Dispose()

        ReleaseBitmaps()
    End Sub

    ''' <summary>
    ''' Picks the first bitmap whose width, plus one twelfth of the step to the next bitmap, reaches
    ''' requestedSize, and otherwise the last. With widths 32, 48 and 256, a request of 33 gets 32
    ''' (32 + 16/12 = 33.3), 34 gets 48 (48 + 208/12 = 65.3), and 70 gets 256. The Object argument
    ''' is compared by late binding, so Paint's integer width works directly.
    ''' </summary>
    Default Public ReadOnly Property BitmapForSize(ByVal requestedSize As Object) As Bitmap
        Get
            ' An item with no bitmaps yet, such as before MarkDeleted has run, draws the blank
            ' resource image.
            If Bitmaps.Count = 0 Then Return IconResources.BlankIcon
            For i As Integer = 0 To Bitmaps.Count - 1
                ' The last entry has no next width to compare with, so it answers every larger
                ' request.
                If i = Bitmaps.Count - 1 Then Return Bitmaps(i)

                If (Bitmaps(i).Width + (Bitmaps(i + 1).Width - Bitmaps(i).Width) / 12) >= requestedSize Then Return Bitmaps(i)
            Next

            Return Bitmaps(0)
        End Get
    End Property

    Public ReadOnly Property IsFolder() As Boolean
        Get
            Return _isFolder
        End Get
    End Property

    ''' <summary>
    ''' MemberwiseClone copies fields shallowly, so the clone shares this Bitmaps list and its
    ''' bitmaps with the original; releasing through either empties the list seen by both.
    ''' </summary>
    Public Overrides Function Clone() As DiagramElement
        Return MemberwiseClone()
    End Function

    Public Sub New()
        IconScale = 1

        UseSmallIcon = True
        UseMediumIcon = True
        UseLargeIcon = True

        Bitmaps = New List(Of Bitmap)
    End Sub

    Public Sub New(ByVal path As String)
        IconScale = 1

        UseSmallIcon = True
        UseMediumIcon = True
        UseLargeIcon = True

        Bitmaps = New List(Of Bitmap)

        ' The caption comes from GraphicsUtil.GetFileNameForDisplay with the theme's default
        ' caption type; the constructor that takes a display name skips this.
        Dim displayName = CStr(GraphicsUtil.GetFileNameForDisplay(path, Theme.CaptionDefaultType))

        ' Without an explicit kind, the DirectoryPath setter decides from the file system whether
        ' the item is a folder.
        InitializeItem(path, displayName, GraphicsUtil.NodeKind.e子アイテムを展開しない)
    End Sub

    Public Sub New(ByVal path As String, ByVal kind As GraphicsUtil.NodeKind)
        IconScale = 1

        UseSmallIcon = True
        UseMediumIcon = True
        UseLargeIcon = True

        Bitmaps = New List(Of Bitmap)

        Dim displayName = CStr(GraphicsUtil.GetFileNameForDisplay(path, Theme.CaptionDefaultType))

        InitializeItem(path, displayName, kind)
    End Sub

    Public Sub New(ByVal path As String, ByVal displayName As String)
        IconScale = 1

        UseSmallIcon = True
        UseMediumIcon = True
        UseLargeIcon = True

        Bitmaps = New List(Of Bitmap)

        InitializeItem(path, displayName, GraphicsUtil.NodeKind.e子アイテムを展開しない)
    End Sub

    ''' <summary>
    ''' Only the first kind goes through the DirectoryPath setter; the other two write
    ''' _directoryPath directly, so _isFolder keeps the forced value whether or not the path exists.
    ''' A kind outside the three leaves the path unset but still fills in the rest.
    ''' </summary>
    Private Sub InitializeItem(ByVal path As String, ByVal displayName As String, ByVal kind As GraphicsUtil.NodeKind)
        Select Case kind
            Case GraphicsUtil.NodeKind.e子アイテムを展開しない
                DirectoryPath = path

            Case GraphicsUtil.NodeKind.e動的にフォルダーを展開する
                Me._directoryPath = path
                _isFolder = True

            Case GraphicsUtil.NodeKind.e静的にフォルダーを展開する
                Me._directoryPath = path
                _isFolder = False
        End Select

        ' GetDirectoryName gives the containing folder, e.g. "C:\Data" for "C:\Data\a.txt".
        _parentDirectory = System.IO.Path.GetDirectoryName(path)
        _smallIconPath = path
        _mediumIconPath = path
        _largeIconPath = path

        _useSmallIcon = True
        _useMediumIcon = True
        _useLargeIcon = True

        _displayName = displayName
    End Sub

    ''' <summary>
    ''' Bitmaps are reloaded from the current paths and flags before the base class handles
    ''' MarkDeleted.
    ''' </summary>
    Public Overrides Sub MarkDeleted()
        LoadBitmaps()

        MyBase.MarkDeleted()
    End Sub

    ''' <summary>
    ''' The old list is released first so reloading does not pile up entries. Because sizes are
    ''' loaded small to large, the list stays in the ascending order BitmapForSize needs.
    ''' </summary>
    Private Sub LoadBitmaps()
        ReleaseBitmaps()

        ' Nothing and "" compare equal in VB string comparison, so an unset path also skips that
        ' size.
        If SmallIconPath <> "" AndAlso
           UseSmallIcon AndAlso
           Not TryLoadImageFile(SmallIconPath, 32) Then LoadShellIcon(SmallIconPath, 32)

        If MediumIconPath <> "" AndAlso
           UseMediumIcon AndAlso
           Not TryLoadImageFile(MediumIconPath, 48) Then LoadShellIcon(MediumIconPath, 48)

        ' The large thumbnail is sized by BitmapThumbnailMaxSize, while the large shell icon is 256.
        If LargeIconPath <> "" AndAlso
           UseLargeIcon AndAlso
           Not TryLoadImageFile(LargeIconPath, Theme.BitmapThumbnailMaxSize) Then LoadShellIcon(LargeIconPath, 256)

        ' If every size was skipped or failed, the FolderIcon placeholder keeps the list from being
        ' empty.
        If Bitmaps.Count = 0 Then Bitmaps.Add(IconResources.FolderIcon)
    End Sub

    ''' <summary>
    ''' Decides only by the lower-cased extension, so "photo.JPG" counts and the file content is not
    ''' checked; a load failure is caught in TryLoadImageFile.
    ''' </summary>
    Private Function IsImageFile(ByVal path As String) As Boolean
        Dim ex As String = System.IO.Path.GetExtension(path).ToLower()

        Select Case ex
            Case ".bmp",
                 ".gif", ".exig",
                 ".jpg", ".jpeg",
                 ".png",
                 ".tiff"
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' Returns False for non-image extensions and for any load or resize failure, and LoadBitmaps
    ''' then falls back to a shell icon for that size.
    ''' </summary>
    Private Function TryLoadImageFile(ByVal path As String, ByVal iconSize As Integer) As Boolean
        If Not IsImageFile(path) Then Return False

        Dim b1 As Bitmap = Nothing
        Dim b2 As Bitmap = Nothing

        Try
            b1 = New Bitmap(path)
            ' A 640 by 480 photo fitted into 48 gives 48 by 36, since the width is the tighter
            ' side.
            Dim r = ComputeFitRect(0, 0, b1.Width, b1.Height, iconSize, iconSize)
            ' The scaled copy stays in Bitmaps while the full-size original is disposed in
            ' Finally, so the source file is not held open.
            b2 = New Bitmap(b1, New System.Drawing.Size(r.Width, r.Height))
            Bitmaps.Add(b2)

            Return True
        Catch ex As Exception
            Return False
        Finally
            If b1 IsNot Nothing Then
                b1.Dispose()
                b1 = Nothing
            End If

            ' Clearing b2 only drops the local reference; the bitmap stays in the list for
            ' drawing.
            If b2 IsNot Nothing Then
                b2 = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' Adds at most one bitmap for one size and logs instead of throwing. Checks run in order:
    ''' folders take a stock icon, missing non-root paths are skipped, 256-pixel icons are skipped
    ''' when GraphicsUtil.GetWindowsVersion is below 60, local paths try stock drive and folder
    ''' icons, and the rest use the extension cache or ShellIconExtractor.
    ''' </summary>
    Private Sub LoadShellIcon(ByVal path As String, ByVal iconSize As Integer)
        Try
            ' For folders only the stock icon is tried; the cache and extractor below are not
            ' used.
            If _isFolder Then
                Bitmaps.Add(LoadStockIcon(path, iconSize))

                Exit Sub
            End If

            ' A path that is neither an existing file, directory nor root adds nothing, so that
            ' size is simply absent from the list.
            If Not IsFolder AndAlso
               Not System.IO.File.Exists(path) AndAlso
               Not System.IO.Directory.Exists(path) AndAlso
               path <> System.IO.Directory.GetDirectoryRoot(path) Then

                Exit Sub
            End If

            If iconSize = 256 AndAlso
               GraphicsUtil.GetWindowsVersion() < 60 Then Exit Sub

            ' URL paths skip the stock lookup and go straight to the cache or extractor.
            If Not path.StartsWith("http:") AndAlso
               Not path.StartsWith("https:") AndAlso
               Not path.StartsWith("ftp:") Then

                ' For an ordinary file LoadStockIcon finds no resource index and returns Nothing,
                ' so only drives and directories stop here.
                Dim b = LoadStockIcon(path, iconSize)

                If b IsNot Nothing Then
                    Bitmaps.Add(b)

                    Exit Sub
                End If
            End If

            Dim sp As AnchorMode

            ' Only 32, 48 and 256 map to a mode; LoadBitmaps passes no other size to this method.
            Select Case iconSize
                Case 32 : sp = AnchorMode.i小さなアイコン
                Case 48 : sp = AnchorMode.i大きなアイコン
                Case 256 : sp = AnchorMode.i超大きなアイコン
            End Select

            ' The key is the mode's integer value followed by the lower-cased extension, so every
            ' ".txt" file at one size shares one entry, while ".txt" at another size gets its own.
            Dim iKey = CInt(sp) & System.IO.Path.GetExtension(path).ToLower()

            ' Extensions listed in LinkExtensions never read or fill the cache, so each such file
            ' gets its own extracted icon. All other extensions share one bitmap per size mode and
            ' extension.
            If Not Theme.LinkExtensions.ContainsKey(System.IO.Path.GetExtension(path).ToLower) AndAlso
               Theme.ThumbnailCache.ContainsKey(iKey) Then

                Bitmaps.Add(Theme.ThumbnailCache(iKey))

                Exit Sub
            End If

            ' The extractor is disposed by Using, and ToBitmap makes a separate bitmap, so the
            ' stored image outlives it.
            Using f As New ShellIconExtractor(sp)
                Bitmaps.Add(f.GetIcon(f.AddIcon(path)).ToBitmap)

                If Not Theme.LinkExtensions.ContainsKey(System.IO.Path.GetExtension(path).ToLower) Then
                    Theme.ThumbnailCache.Add(iKey, Bitmaps(Bitmaps.Count - 1))
                End If
            End Using
        Catch ex As Exception
            ' The log entry names the path, the size and the item's Column and Row, followed by
            ' the full exception; nothing is rethrown.
            ErrorLogger.LogError(path & "のアイコンリソース（サイズ:" & iconSize & "）の取得に失敗しました。" & Column & "," & Row)
            ErrorLogger.LogError(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' It does nothing when Text is set, so command items keep the resource image their Text setter
    ''' added.
    ''' </summary>
    Private Sub ReleaseBitmaps()
        If Bitmaps Is Nothing Then Exit Sub
        If Text <> "" Then Exit Sub

        For Each i In Bitmaps
            ' Bitmaps in the ThumbnailCache and the FolderIcon fallback are shared by many items, so
            ' only bitmaps this item owns are disposed.
            If i IsNot IconResources.FolderIcon AndAlso
               Not Theme.ThumbnailCache.ContainsValue(i) Then
                i.Dispose()
            End If

            ' Assigning the loop variable does not touch the list; RemoveRange below is what
            ' empties it.
            i = Nothing
        Next

        Bitmaps.RemoveRange(0, Bitmaps.Count)
    End Sub

    ''' <summary>
    ''' With inset, Bounds shrinks slightly from the top-left; otherwise a rectangle scaled by
    ''' IconScale is centered in Bounds. The chosen bitmap is then drawn fitted to that rectangle.
    ''' </summary>
    Public Overrides Sub Paint(ByVal e As PaintEventArgs, _
                               ByVal inset As Boolean)
        Try
            MyBase.Paint(e)

            Dim r As Rectangle

            If inset Then
                r = Bounds

                ' X and Y move by 2.5 percent of the size times IconScale and width and height
                ' drop by the same amount, so right and bottom edges stay put: width 200 at scale
                ' 1 moves X by 5 and gives width 195. Values are rounded to whole pixels when
                ' stored in the Rectangle.
                r.X = r.X + r.Width * 0.025 * IconScale
                r.Y = r.Y + r.Height * 0.025 * IconScale
                r.Width = r.Width - r.Width * 0.025 * IconScale
                r.Height = r.Height - r.Height * 0.025 * IconScale
            Else
                r = Bounds

                ' The scaled rectangle is centered in Bounds. Width 100 at scale 0.8 moves X by 10
                ' and gives width 80; height 50 moves Y by 5 and gives height 40.
                r.X = r.X + (r.Width - r.Width * IconScale) / 2
                r.Y = r.Y + (r.Height - r.Height * IconScale) / 2
                r.Width = r.Width * IconScale
                r.Height = r.Height * IconScale
            End If

            ' Bitmap choice follows the final drawn width, so larger scales pick larger source
            ' images.
            Dim i = BitmapForSize(r.Width)

            ' Square images fill the rectangle directly; others are letterboxed so their aspect
            ' ratio holds.
            If i.Width <> i.Height Then r = ComputeFitRect(r.X, r.Y, i.Width, i.Height, r.Width, r.Height)
            e.Graphics.DrawImage(i, r)

            ' Corner marks are drawn only for folders that also have an EndPort.
            If IsFolder AndAlso
               EndPort IsNot Nothing Then

                DrawFolderCorners(e)
            End If

            i = Nothing
        Catch ex As Exception
            ' A failure is logged and not rethrown, so Paint itself never throws.
            ErrorLogger.LogError(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Fits a source size into a target box without distortion and centers it along the spare axis;
    ''' the smaller scale ratio wins. Source 100 by 50 into 80 by 80 gives ratios 0.8 and 1.6, so
    ''' width 80, height 40, and Y moved down by 20.
    ''' </summary>
    Public Function ComputeFitRect(ByVal x As Integer, _
                                   ByVal y As Integer, _
                                   ByVal sourceWidth As Integer, _
                                   ByVal sourceHeight As Integer, _
                                   ByVal targetWidth As Integer, _
                                   ByVal targetHeight As Integer) As Rectangle
        Dim rtn As Rectangle

        If targetWidth / sourceWidth > targetHeight / sourceHeight Then
            rtn.Y = y
            rtn.Height = targetHeight
            rtn.Width = targetHeight * (sourceWidth / sourceHeight)
            rtn.X = x + (targetWidth - rtn.Width) / 2
        Else
            rtn.X = x
            rtn.Height = targetWidth * (sourceHeight / sourceWidth)
            rtn.Width = targetWidth
            rtn.Y = y + (targetHeight - rtn.Height) / 2
        End If

        Return rtn
    End Function

    ''' <summary>
    ''' Default painting uses the centered, IconScale-based rectangle.
    ''' </summary>
    Public Overrides Sub Paint(ByVal e As PaintEventArgs)
        Paint(e, False)
    End Sub

    ''' <summary>
    ''' Version 60 and above uses ImageResourceIds, older versions ShellResourceIds; both supply the
    ''' resource indices and the file that holds them.
    ''' </summary>
    Private Function LoadStockIcon(ByVal path As String, ByVal iconSize As Integer) As Bitmap
        If GraphicsUtil.GetWindowsVersion() >= 60 Then
            Return LoadStockIconFrom(path, iconSize, New ImageResourceIds)
        Else
            Return LoadStockIconFrom(path, iconSize, New ShellResourceIds)
        End If
    End Function

    ''' <summary>
    ''' Maps a path to a stock resource index, with 0 meaning none, and loads that icon at iconSize.
    ''' Drives map by type, known user folders to their own icons, other directories to Folder, and
    ''' plain files to 0 so the caller gets Nothing.
    ''' </summary>
    Private Function LoadStockIconFrom(ByVal path As String, ByVal iconSize As Integer, ByVal ids As IconSourceBase) As Bitmap
        Dim iResourceIndex As Integer = 0

        ' A non-root UNC folder is resolved to Folder at once, without touching the file system.
        If _isFolder AndAlso
           path.Substring(0, 1) = "\" AndAlso
           path <> System.IO.Directory.GetDirectoryRoot(path) Then

            iResourceIndex = ids.Folder
        End If

        If iResourceIndex = 0 Then
            Dim di As System.IO.DriveInfo

            ' Select Case True takes the first case whose condition holds, so the root test runs
            ' before the attribute query; GetAttributes throws for a missing path and the caller's
            ' Catch logs it.
            Select Case True
                Case path = System.IO.Directory.GetDirectoryRoot(path)
                    ' A root starting with a backslash is a UNC share root, e.g.
                    ' "\\server\share\".
                    If path.Substring(0, 1) = "\" Then
                        iResourceIndex = ids.NetworkDrive

                    Else
                        ' DriveInfo is built from the drive letter alone.
                        di = New System.IO.DriveInfo(path.Substring(0, 1))

                        Select Case di.DriveType
                            Case IO.DriveType.Fixed
                                ' Only the fixed drive that holds the system folder gets SystemDrive.
                                If path = System.IO.Directory.GetDirectoryRoot(Environment.GetFolderPath(Environment.SpecialFolder.System)) Then
                                    iResourceIndex = ids.SystemDrive
                                Else
                                    iResourceIndex = ids.FixedDrive
                                End If

                            Case IO.DriveType.CDRom
                                iResourceIndex = ids.CDDrive

                            Case IO.DriveType.Network
                                iResourceIndex = ids.NetworkDrive

                            Case IO.DriveType.Removable
                                iResourceIndex = ids.RemovableDrive

                            ' Drive types not listed above, such as RAM disks, use the plain
                            ' folder icon.
                            Case Else
                                iResourceIndex = ids.Folder
                        End Select
                    End If

                Case (IO.File.GetAttributes(path) And IO.FileAttributes.Directory) = _
                     IO.FileAttributes.Directory

                    Select Case True
                        ' Known folders match only on exact string equality, so a difference in
                        ' case or a trailing separator falls through to Folder.
                        Case path = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
                            iResourceIndex = ids.MusicFolder
                        Case path = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                            iResourceIndex = ids.DocumentsFolder
                        Case path = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
                            iResourceIndex = ids.PicturesFolder
                        Case path = Environment.GetFolderPath(Environment.SpecialFolder.Favorites)
                            iResourceIndex = ids.FavoritesFolder
                        Case path = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
                            iResourceIndex = ids.DesktopFolder
                        Case Else
                            iResourceIndex = ids.Folder
                    End Select
            End Select
        End If

        ' Nothing lets LoadShellIcon fall back to the extension cache or the extractor.
        If iResourceIndex <> 0 Then
            Return IconLoader.LoadIcon(ids.ResourcePath, iResourceIndex, iconSize).ToBitmap
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Draws a small filled triangle in each corner of Bounds in ExtendFolderSymbolColor, outlined
    ''' in that color adjusted by 80 through GraphicsUtil.AdjustBrightness. Each leg is the Bounds
    ''' dimension divided by the matching Size dimension and then by 6, so Bounds width 600 with
    ''' Size width 10 gives legs of 10 pixels. One three-point array is reused for all four
    ''' triangles.
    ''' </summary>
    Private Sub DrawFolderCorners(ByVal e As PaintEventArgs)
        Dim points(2) As Point
        Dim bg As Color = Theme.ExtendFolderSymbolColor

        With points(0)
            .X = Bounds.X
            .Y = Bounds.Y
        End With

        With points(1)
            .X = Bounds.X
            .Y = Bounds.Y + Bounds.Height / Size.Height / 6
        End With

        With points(2)
            .X = Bounds.X + Bounds.Width / Size.Width / 6
            .Y = Bounds.Y
        End With

        e.Graphics.FillPolygon(New SolidBrush(bg), points)
        e.Graphics.DrawPolygon(New Pen(GraphicsUtil.AdjustBrightness(bg, 80), 1), points)

        With points(0)
            .X = Bounds.Right - Bounds.Width / Size.Width / 6
            .Y = Bounds.Y
        End With

        With points(1)
            .X = Bounds.Right
            .Y = Bounds.Y
        End With

        With points(2)
            .X = Bounds.Right
            .Y = Bounds.Y + Bounds.Height / Size.Height / 6
        End With

        e.Graphics.FillPolygon(New SolidBrush(bg), points)
        e.Graphics.DrawPolygon(New Pen(GraphicsUtil.AdjustBrightness(bg, 80), 1), points)

        With points(0)
            .X = Bounds.Right - Bounds.Width / Size.Width / 6
            .Y = Bounds.Bottom
        End With

        With points(1)
            .X = Bounds.Right
            .Y = Bounds.Bottom - Bounds.Width / Size.Width / 6
        End With

        With points(2)
            .X = Bounds.Right
            .Y = Bounds.Bottom
        End With

        e.Graphics.FillPolygon(New SolidBrush(bg), points)
        e.Graphics.DrawPolygon(New Pen(GraphicsUtil.AdjustBrightness(bg, 80), 1), points)

        With points(0)
            .X = Bounds.X
            .Y = Bounds.Bottom
        End With

        With points(1)
            .X = Bounds.X
            .Y = Bounds.Bottom - Bounds.Width / Size.Width / 6
        End With

        With points(2)
            .X = Bounds.X + Bounds.Width / Size.Width / 6
            .Y = Bounds.Bottom
        End With

        e.Graphics.FillPolygon(New SolidBrush(bg), points)
        e.Graphics.DrawPolygon(New Pen(GraphicsUtil.AdjustBrightness(bg, 80), 1), points)
    End Sub
End Class
