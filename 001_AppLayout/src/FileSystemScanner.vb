' Lays out the immediate folders and files of a directory as icon nodes in a new NodeGraph,
' folders first and each group sorted by path. LayoutFolder gets the sorted paths from
' GetSortedEntries, creates a node per path through GraphicsUtil.CreateNodeWithKind, and advances
' the next cell by the bounds of that node and its label, wrapping at the given maximum width or
' height. LastStatus tells an empty folder from a missing one when LayoutFolder returns Nothing.
' RemoveContainerTree clears a graph and its nested 下位 graphs out of a keyed graph collection.
Imports System.IO
Imports System.Runtime.InteropServices

Public Class FileSystemScanner
    ''' <summary>
    ''' Sequential layout of the Win32 find-data record: attributes, then creation, access and write
    ''' times as low/high halves, size as high then low half, two reserved words, and fixed 260- and
    ''' 14-character name buffers.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Class FindData

        Public Attributes As Integer
        Public CreationTimeLow As Integer
        Public CreationTimeHigh As Integer
        Public AccessTimeLow As Integer
        Public AccessTimeHigh As Integer
        Public WriteTimeLow As Integer
        Public WriteTimeHigh As Integer
        Public FileSizeHigh As Integer
        Public FileSizeLow As Integer
        Public Reserved0 As Integer
        Public Reserved1 As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> Public FileName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=14)> Public AlternateFileName As String

    End Class
    Public Enum ScanStatus
        Success = 0
        DirectoryMissing = 1
        Empty = 2
    End Enum
    Private _lastStatus As FileSystemScanner.ScanStatus = FileSystemScanner.ScanStatus.Success
    Public ReadOnly Property LastStatus() As FileSystemScanner.ScanStatus
        Get
            Return _lastStatus
        End Get
    End Property
    ''' <summary>
    ''' Declare without an Ansi or Unicode modifier marshals strings as ANSI, which matches the A
    ''' entry points aliased here; a failed search returns a handle of -1.
    ''' </summary>
    Public Declare Function FindFirstFile Lib "kernel32" Alias "FindFirstFileA" (ByVal fileName As String, ByVal findData As FileSystemScanner.FindData) As Integer
    Public Declare Function FindNextFile Lib "kernel32" Alias "FindNextFileA" (ByVal findHandle As Integer, ByVal findData As FileSystemScanner.FindData) As Integer
    Public Declare Function FindClose Lib "kernel32" (ByVal findHandle As Integer) As Integer

    ''' <summary>
    ''' Returns the folder count and fills entries with folders, then files, each sorted by the
    ''' default string comparison. For example, 2 folders and 3 files give five paths, where indexes
    ''' 0-1 are the folders.
    ''' </summary>
    Private Function GetSortedEntries(ByVal folderPath As String, ByRef entries As String()) As Integer
        Dim folderCount As Integer = Directory.GetDirectories(folderPath).Length
        Dim fileCount As Integer = Directory.GetFiles(folderPath).Length

        ' With no entries the bounds are 0 To -1, which yields an empty array rather than an
        ' error.
        ReDim entries(0 To folderCount + fileCount - 1)
        'フォルダーとファイルにわけてアルファベット順にソートする

        Dim folders() As String = Directory.GetDirectories(folderPath)
        Array.Sort(Of String)(folders)

        Dim files() As String = Directory.GetFiles(folderPath)
        Array.Sort(Of String)(files)


        Array.Copy(folders, entries, folderCount)
        Array.Copy(files, 0, entries, folderCount, fileCount)
        Return folderCount
    End Function

    ''' <summary>
    ''' 指定されたフォルダパスの直下にあるファイルとフォルダを返す
    ''' </summary>
    ''' <param name="folderPath">フォルダパス</param>
    ''' <param name="entries">返されるパスコレクション</param>
    Private Sub ListEntries(ByVal folderPath As String, ByRef entries() As String)
        Dim findData As FileSystemScanner.FindData = New FileSystemScanner.FindData
        Dim paths As List(Of String) = New List(Of String)
        Dim findHandle As Integer
        Dim result As Integer
        Dim separator As String = ""
        ' The *.* pattern makes the search return every entry, including the . and .. entries that
        ' are filtered out below.
        Dim pattern As String = folderPath & "\" & "*.*"


        findHandle = FindFirstFile(pattern, findData)

        '入力されたフォルダの一番最後に「\」がない場合区切り文字を付け加える
        If folderPath.Substring(folderPath.Length - 1, 1) <> "\" Then
            separator = "\"
        End If

        ' FindFirstFile already returned the first entry, so it is handled before the loop. A
        ' failed search (a missing folder) returns no entry.
        If findHandle <> -1 AndAlso findData.FileName <> "." AndAlso findData.FileName <> ".." Then
            paths.Add(folderPath & separator & findData.FileName)
        End If
        ' Starting result at -1 lets the loop make its first FindNextFile call; the loop stops
        ' when the handle is invalid or FindNextFile returns 0.
        result = -1

        While (Not (findHandle = -1) And Not (result = 0))

            result = FindNextFile(findHandle, findData)

            ' The call that ends the enumeration fails and leaves the previous entry in findData.
            If result <> 0 AndAlso findData.FileName <> "." AndAlso findData.FileName <> ".." Then
                paths.Add(folderPath & "\" & findData.FileName)
            End If

        End While
        If findHandle <> -1 Then FindClose(findHandle)
        entries = paths.ToArray

    End Sub
    ''' <summary>
    ''' 指定されたフォルダの表面的な子レイヤーを返す
    ''' </summary>
    ''' <param name="folderPath">最上ディレクトリパス</param>
    ''' <param name="originLeft">配置を始める左端</param>
    ''' <param name="originTop">配置を始める上端</param>
    Public Function LayoutFolder(ByVal folderPath As String, ByVal originLeft As Integer, ByVal originTop As Integer, ByVal settings As AppSettings, ByVal maxWidth As Integer, ByVal maxHeight As Integer) As NodeGraph


        Dim rect As Rectangle
        Dim paths As String() = Nothing
        Dim folderCount As Integer
        Dim graph As NodeGraph
        Dim item As IconItem
        Dim x As Integer = originLeft
        Dim y As Integer = originTop
        Dim kind As GraphicsUtil.NodeKind
        Dim index As Integer
        Dim entryPath As String
        Dim notFoundError As IO.DirectoryNotFoundException
        Dim ioError As IO.IOException
        Dim accessError As UnauthorizedAccessException


        Try

            graph = New NodeGraph

            graph.Mode = NodeGraph.NodeMode.下位

            'ファイルとフォルダーのフルパスコレクションを取得
            folderCount = GetSortedEntries(folderPath, paths)

            If paths.Length = 0 Then
                _lastStatus = FileSystemScanner.ScanStatus.Empty
                Return Nothing

            Else
                'フルパスのコレクションから個々のフォルダ(またはファイル)を取り出す

                index = 1
                ' paths holds folders first, so with a 1-based index the first folderCount entries
                ' are folders. With 2 folders and 3 files, entries 1-2 become フォルダー and entries
                ' 3-5 become ファイル.
                For Each entryPath In paths
                    If index <= folderCount Then
                        kind = GraphicsUtil.NodeKind.フォルダー
                    Else
                        kind = GraphicsUtil.NodeKind.ファイル
                    End If

                    'メニュー項目を作る
                    item = GraphicsUtil.CreateNodeWithKind(graph, entryPath, x, y, settings.TextChipDefaultCreate, settings, kind)
                    item.ParentDirectory = ""
                    'ラベルをもっている場合
                    If item.Label IsNot Nothing Then
                        ' rect becomes the bounds covering the new node and its label. Each axis
                        ' starts at the smaller of the current position and the label's position
                        ' and ends at the far edge of the other, e.g. x 4 with a label at column
                        ' 6, width 2, gives X 4 and Width 4.
                        If x <= item.Label.Column Then
                            rect.X = x
                            rect.Width = item.Label.Column + item.Label.Size.Width - rect.X
                        Else
                            rect.X = item.Label.Column
                            rect.Width = item.Column + item.Size.Width - rect.X
                        End If
                        If y <= item.Label.Row Then
                            rect.Y = y
                            rect.Height = item.Label.Row + item.Label.Size.Height - rect.Y
                        Else
                            rect.Y = item.Label.Row
                            rect.Height = item.Row + item.Size.Height - rect.Y
                        End If
                    Else
                        rect.X = item.Column
                        rect.Y = item.Row
                        rect.Width = item.Size.Width
                        rect.Height = item.Size.Height
                    End If

                    '左上原点
                    '左上原点 左右優先[true] 右端 改行
                    '左上原点 左右優先[true] 改行 右端
                    '左上原点 上下優先[false] 下端 改行
                    '左上原点 上下優先[false] 改行 下端
                    If settings.ExtendFolderFileDeployOrder = AppSettings.DeployOrder.左右優先 Then
                        ' In 左右優先 order, y grows by the bounds' height until an entry's bottom
                        ' passes maxHeight, and then the next entry starts a new column at
                        ' originTop. For example, with originTop 0, maxHeight 10 and heights of 4,
                        ' entries go to y 0, 4 and 8, and the entry at 8 (bottom 12) sends the
                        ' next one to y 0. The other order wraps the same way along x against
                        ' maxWidth.
                        If rect.Bottom - originTop > maxHeight Then
                            x = x + rect.Width
                            y = originTop

                        Else
                            x = x
                            y = y + rect.Height
                        End If
                    Else
                        If rect.Right - originLeft > maxWidth Then
                            x = originLeft
                            y = y + rect.Height
                        Else
                            x = x + rect.Width
                            y = y
                        End If
                    End If

                    index += 1
                Next 'pathsのFor
            End If 'paths.Lengthの分岐

            _lastStatus = FileSystemScanner.ScanStatus.Success

            Return graph

        Catch notFoundError
            ' Only a missing directory sets DirectoryMissing; other I/O and access errors also
            ' return Nothing but leave LastStatus as it was.
            _lastStatus = FileSystemScanner.ScanStatus.DirectoryMissing
            Return Nothing
        Catch ioError
            Return Nothing
        Catch accessError
            Return Nothing
        End Try

    End Function
    Public Shared Sub RemoveContainerTree(ByVal item As IconItem, ByVal graphs As Dictionary(Of String, NodeGraph))
        RemoveTree(item.EndPort, graphs)
    End Sub

    ''' <summary>
    ''' テキストレイヤーコレクション消去
    ''' </summary>
    Private Shared Sub RemoveTree(ByVal graph As NodeGraph, ByVal graphs As Dictionary(Of String, NodeGraph))
        Dim element As DiagramElement


        '下位レイヤーに対して実行
        For Each element In graph.Values
            ' Works depth first: nested graphs reached through an element's EndPort in 下位 mode are
            ' cleared and removed before this graph. This graph is then cleared and dropped from
            ' graphs by its LayerKey, and Dictionary.Remove on a missing key just returns False.
            If Not element.EndPort Is Nothing Then

                '下位レイヤーをもっている場合
                If element.EndPort.Mode = NodeGraph.NodeMode.下位 Then

                    'さらに下位を要素に持っているか検査
                    RemoveTree(element.EndPort, graphs)

                End If
            End If

        Next element

        '配下のレイヤーが消し終わったら以下を消す

        '下位画層を消す
        graph.Clear()
        'データを消す
        graphs.Remove(graph.LayerKey)

    End Sub

End Class
