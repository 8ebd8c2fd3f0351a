' Shared helpers for the diagram code: colour arithmetic, rounded-rectangle and regular-polygon
' geometry, display strings for colours, fonts, coordinates, mouse buttons and file names, and
' comma-separated colour and font text that ParseColor and ParseFont read back. CreateNodeWithKind
' ties several together: it builds an IconItem, places and focuses it on a NodeGraph, and may add
' a TextOverlay caption whose text comes from GetFileNameForDisplay, linking the two through
' Label. No helper keeps state between calls.
Imports System.IO
Imports System.Text
Public Class GraphicsUtil
    ''' <summary>
    ''' Values are major * 10 + minor of the NT version; WindowsXP and WindowsServer2003 share 51,
    ''' so they compare equal.
    ''' </summary>
    Public Enum WindowsVersion
        Windows2000 = 50
        WindowsXP = 51
        WindowsServer2003 = 51
        WindowsVista = 60
        Windows7 = 61
        Windows8 = 62
    End Enum

    ''' <summary>
    ''' フォルダー equals e動的にフォルダーを展開する (1) and ファイル equals e静的にフォルダーを展開する (2), so each pair compares
    ''' equal.
    ''' </summary>
    Public Enum NodeKind
        e子アイテムを展開しない = 0
        e動的にフォルダーを展開する = 1
        e静的にフォルダーを展開する = 2
        フォルダー = e動的にフォルダーを展開する
        ファイル = e静的にフォルダーを展開する

    End Enum


    ''' <summary>
    ''' Adds amount to R, G and B, clamps each to 0..255 and keeps alpha; (200, 50, 10) with -90
    ''' gives (110, 0, 0), so hue drifts once channels clip.
    ''' </summary>
    Public Shared Function AdjustBrightness(ByVal source As Color, ByVal amount As Integer) As Color
        Dim blue, green As Integer
        Dim alpha As Integer = source.A
        Dim red As Integer = source.R
        green = source.G
        blue = source.B
        red = red + amount
        If red > 255 Then
            red = 255
        ElseIf red < 0 Then
            red = 0
        End If
        green = green + amount
        If green > 255 Then
            green = 255
        ElseIf green < 0 Then
            green = 0
        End If
        blue = blue + amount
        If blue > 255 Then
            blue = 255
        ElseIf blue < 0 Then
            blue = 0
        End If
        Return Color.FromArgb(alpha, red, green, blue)
    End Function

    Public Shared Function Invert(ByVal source As Color) As Color
        Return Invert(source, True)
    End Function

    ''' <summary>
    ''' Not on a byte gives 255 minus the channel: (30, 200, 255) becomes (225, 55, 0). With
    ''' keepAlpha False an opaque colour turns fully transparent.
    ''' </summary>
    Public Shared Function Invert(ByVal source As Color, ByVal keepAlpha As Boolean) As Color
        Dim blue, green As Integer
        Dim alpha As Integer
        If keepAlpha Then
            alpha = source.A
        Else
            alpha = CByte(Not source.A)
        End If
        Dim red As Integer = CByte(Not source.R)
        green = CByte(Not source.G)
        blue = CByte(Not source.B)
        Return Color.FromArgb(alpha, red, green, blue)
    End Function

    ''' <summary>
    ''' Scales target's distance from reference, less shift, by scale over zoom * power and adds it
    ''' onto target: reference 10, target 30, shift 0, scale 0.5, zoom 1, power 2 gives 20 * 0.5 / 2
    ''' + 30 = 35. Zoom under 0.01 returns 0 instead of dividing.
    ''' </summary>
    Public Shared Function ComputeNextValue(ByVal reference As Double, ByVal target As Double, ByVal shift As Double, ByVal scale As Double, ByVal zoom As Double, ByVal power As Double) As Double
        If zoom < 0.01 Then Return 0
        Return (target - reference - shift) * scale / (zoom * power) + target
    End Function

    ''' <summary>
    ''' Traces clockwise from the top-left, alternating quarter arcs of diameter 2 * radius with
    ''' straight sides; a radius above half the shorter side makes the arcs cross. The caller owns
    ''' and disposes the path.
    ''' </summary>
    Public Shared Function CreateRoundedRectPath(ByVal rect As Rectangle, ByVal radius As Integer) As Drawing2D.GraphicsPath
        Dim path As New Drawing2D.GraphicsPath
        path.AddArc(rect.Left, rect.Top, radius * 2, radius * 2, 180, 90)
        path.AddLine(rect.Left + radius, rect.Top, rect.Right - radius, rect.Top)
        path.AddArc(rect.Right - radius * 2, rect.Top, radius * 2, radius * 2, 270, 90)
        path.AddLine(rect.Right, rect.Top + radius, rect.Right, rect.Bottom - radius)
        path.AddArc(rect.Right - radius * 2, rect.Bottom - radius * 2, radius * 2, radius * 2, 0, 90)
        path.AddLine(rect.Right - radius, rect.Bottom, rect.Left + radius, rect.Bottom)
        path.AddArc(rect.Left, rect.Bottom - radius * 2, radius * 2, radius * 2, 90, 90)
        path.AddLine(rect.Left, rect.Bottom - radius, rect.Left, rect.Top + radius)
        Return path
    End Function

    ''' <summary>
    ''' Combined flags such as Left Or Right, and None, fall to Case Else and give an empty string.
    ''' </summary>
    Public Shared Function GetMouseButtonName(ByVal button As MouseButtons) As String

        Select Case button
            Case MouseButtons.Left
                Return "左ﾎﾞﾀﾝ"
            Case MouseButtons.Middle
                Return "中ﾎﾞﾀﾝ"
            Case MouseButtons.Right
                Return "右ﾎﾞﾀﾝ"
            Case MouseButtons.XButton1
                Return "拡張ﾎﾞﾀﾝ1"
            Case MouseButtons.XButton2
                Return "拡張ﾎﾞﾀﾝ2"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Right-aligns each number in four characters, so 7 shows as "   7" and -12 as " -12" and
    ''' readouts keep a steady width; longer numbers are not cut.
    ''' </summary>
    Public Shared Function FormatCoordinates(ByVal x As Integer, ByVal y As Integer) As String
        Return "X= " & String.Format("{0,4}", x) & " :Y= " & String.Format("{0,4}", y)
    End Function

    ''' <summary>
    ''' Returns a String typed as Object, so callers CStr it. An empty chosen part falls back to the
    ''' full path: "C:\data\" has no file name, and ".git" has no name without extension.
    ''' </summary>
    Public Shared Function GetFileNameForDisplay(ByVal fullPath As String, ByVal kind As AppSettings.CaptionKind) As Object
        Dim name As String
        Select Case kind
            Case AppSettings.CaptionKind.Filename
                name = Path.GetFileName(fullPath)
                If name.Length > 0 Then Return name
                Return fullPath
            Case AppSettings.CaptionKind.TrimExt
                name = Path.GetFileNameWithoutExtension(fullPath)
                If name.Length > 0 Then Return name
                Return fullPath
            Case Else
                Return fullPath
        End Select
    End Function

    Public Shared Function GetColorName(ByVal value As Color) As String
        If value = Color.Transparent Then
            Return "Transparent"
        End If
        ' Only R, G and B enter the string, so alpha is lost before the lookup; Transparent is
        ' therefore tested first.
        Dim html As String = String.Format("0x{0:X2}{1:X2}{2:X2}", value.R, value.G, value.B)
        Return ColorTranslator.FromHtml(html).Name
    End Function

    ''' <summary>
    ''' Gives "family, size, styles" with styles joined by "+", e.g. "Arial, 9, Bold+Italic";
    ''' Regular appears only when no style bit is set.
    ''' </summary>
    Public Shared Function DescribeFont(ByVal value As Font) As String
        Dim builder As StringBuilder = New StringBuilder()
        builder.Append(value.FontFamily.Name)
        builder.Append(", ")
        builder.Append(value.Size)
        builder.Append(", ")

        If value.Style = FontStyle.Regular Then
            builder.Append([Enum].GetName(GetType(FontStyle), FontStyle.Regular))
            builder.Append("+")
        End If

        If (value.Style And FontStyle.Bold) = FontStyle.Bold Then
            builder.Append([Enum].GetName(GetType(FontStyle), FontStyle.Bold))
            builder.Append("+")
        End If

        If (value.Style And FontStyle.Italic) = FontStyle.Italic Then
            builder.Append([Enum].GetName(GetType(FontStyle), FontStyle.Italic))
            builder.Append("+")
        End If

        If (value.Style And FontStyle.Underline) = FontStyle.Underline Then
            builder.Append([Enum].GetName(GetType(FontStyle), FontStyle.Underline))
            builder.Append("+")
        End If

        If (value.Style And FontStyle.Strikeout) = FontStyle.Strikeout Then
            builder.Append([Enum].GetName(GetType(FontStyle), FontStyle.Strikeout))
            builder.Append("+")
        End If

        If builder.ToString().EndsWith("+") Then
            Return builder.ToString().Substring(0, builder.ToString().Length - 1)
        End If

        Return builder.ToString()
    End Function

    ''' <summary>
    ''' Circle is approximated by 24 vertices. A figure not listed leaves count at 0, and
    ''' GetPolygonPointsByCount then returns an empty array.
    ''' </summary>
    Public Shared Function GetPolygonPoints(ByVal rect As Rectangle, ByVal figure As AppSettings.GateFigure) As Point()
        Dim count As Int32
        Select Case figure
            Case AppSettings.GateFigure.Circle
                count = 24
            Case AppSettings.GateFigure.Polygon3
                count = 3
            Case AppSettings.GateFigure.Polygon4
                count = 4
            Case AppSettings.GateFigure.Polygon5
                count = 5
            Case AppSettings.GateFigure.Polygon6
                count = 6
            Case AppSettings.GateFigure.Polygon8
                count = 8
            Case AppSettings.GateFigure.Polygon10
                count = 10
            Case AppSettings.GateFigure.Polygon12
                count = 12
        End Select
        Return GetPolygonPointsByCount(rect, count)
    End Function

    ''' <summary>
    ''' Spaces count points evenly on the ellipse inside rect, starting at angle pi/2, the bottom
    ''' centre on screen, and going clockwise. Rect (0, 0, 100, 100) with count 4 gives (50, 100),
    ''' (0, 50), (50, 0), (100, 50).
    ''' </summary>
    Public Shared Function GetPolygonPointsByCount(ByVal rect As Rectangle, ByVal count As Integer) As Point()
        Dim centerX, centerY As Integer
        Dim angleStep As Double
        centerX = CInt(rect.X + rect.Width / 2)
        centerY = CInt(rect.Y + rect.Height / 2)
        angleStep = 2 * Math.PI / count
        Dim points(count - 1) As Point
        For i As Integer = 0 To count - 1
            points(i).X = CInt(centerX + Math.Cos(angleStep * i + Math.PI / 2) * (rect.Width / 2))
            points(i).Y = CInt(centerY + Math.Sin(angleStep * i + Math.PI / 2) * (rect.Height / 2))
        Next
        Return points
    End Function

    ''' <summary>
    ''' Only NT 5.0 to 5.2 and 6.0 to 6.1 are told apart; any other version or non-NT platform is
    ''' reported as Windows8.
    ''' </summary>
    Public Shared Function GetWindowsVersion() As WindowsVersion

        Dim os As OperatingSystem = System.Environment.OSVersion

        If (os.Platform = System.PlatformID.Win32NT) Then
            Select Case os.Version.Major
                Case 5
                    Select Case (os.Version.Minor)
                        Case 0
                            Return WindowsVersion.Windows2000
                        Case 1
                            Return WindowsVersion.WindowsXP
                        Case 2
                            Return WindowsVersion.WindowsServer2003
                    End Select
                Case 6
                    Select Case (os.Version.Minor)
                        Case 0
                            Return WindowsVersion.WindowsVista
                        Case 1
                            Return WindowsVersion.Windows7
                    End Select
            End Select
        End If
        Return WindowsVersion.Windows8
    End Function

    ''' <summary>
    ''' Splits the whole text again on every call, so ParseColor splits four times; an index past
    ''' the last field throws IndexOutOfRangeException.
    ''' </summary>
    Public Shared Function SplitField(ByVal text As String, ByVal index As Integer) As String
        Dim fields As String() = text.Split(New Char() {","c})
        Return fields(index)
    End Function

    ''' <summary>
    ''' Reads "A,R,G,B" as SerializeColor writes it, e.g. "255,255,0,0" for opaque red; FromArgb
    ''' throws ArgumentException for any field outside 0..255.
    ''' </summary>
    Public Shared Function ParseColor(ByVal text As String) As Color
        Return Color.FromArgb(CInt(SplitField(text, 0)), CInt(SplitField(text, 1)), CInt(SplitField(text, 2)), CInt(SplitField(text, 3)))
    End Function
    ''' <summary>
    ''' Expects "family,size,style", the order SerializeFont writes, with the size in invariant
    ''' notation. A family name containing a comma would shift the fields.
    ''' </summary>
    Public Shared Function ParseFont(ByVal text As String) As Font
        Return New Font(SplitField(text, 0), Single.Parse(SplitField(text, 1), Globalization.CultureInfo.InvariantCulture), CType(CInt(SplitField(text, 2)), FontStyle))
    End Function

    Public Shared Function SerializeColor(ByVal value As Color) As String
        Dim fields(3) As String
        fields(0) = CStr(value.A)
        fields(1) = CStr(value.R)
        fields(2) = CStr(value.G)
        fields(3) = CStr(value.B)
        Return JoinFields(fields)
    End Function

    ''' <summary>
    ''' Invariant culture keeps "10.5" from becoming "10,5", which would add a field; style is
    ''' stored as its integer flags, Bold Or Italic as 3.
    ''' </summary>
    Public Shared Function SerializeFont(ByVal value As Font) As String
        Dim fields(2) As String
        fields(0) = value.FontFamily.Name
        fields(1) = value.Size.ToString(Globalization.CultureInfo.InvariantCulture)
        fields(2) = CStr(CInt(value.Style))
        Return JoinFields(fields)
    End Function

    Public Shared Function JoinFields(ByVal ParamArray fields() As String) As String
        Return String.Join(",", fields)
    End Function
    Public Shared Function CreateNode(ByVal graph As NodeGraph, ByVal text As String, ByVal x As Int32, ByVal y As Int32, ByVal withCaption As Boolean, ByVal settings As AppSettings) As IconItem
        Return CreateNodeWithKind(graph, text, x, y, withCaption, settings, NodeKind.e子アイテムを展開しない)
    End Function

    ''' <summary>
    ''' Builds a one-cell IconItem, places it at (x, y) and focuses it; with withCaption it also
    ''' places a TextOverlay sized and aligned from settings, unless HasNodeAt reports the target
    ''' cell taken, in which case node.Label stays unset.
    ''' </summary>
    Public Shared Function CreateNodeWithKind(ByVal graph As NodeGraph, ByVal text As String, ByVal x As Int32, ByVal y As Int32, ByVal withCaption As Boolean, ByVal settings As AppSettings, ByVal kind As NodeKind) As IconItem
        Dim node As IconItem = New IconItem(text, kind)
        With node
            .Size = New Size(1, 1)
        End With
        node.MarkDeleted()
        graph.PlaceNode(node, x, y)
        graph.Focus = node
        If withCaption Then
            Dim offsetX, offsetY As Integer
            ' Offsets are in grid cells from (x, y). For a 5 by 2 caption: Above gives (-2, 1),
            ' LeftAbove (-5, 0), RightAbove (1, 0), Inner (-2, -2); any other direction leaves (0,
            ' 0), the node's own cell.
            Select Case settings.TextChipDefaultCreateDirection
                Case AppSettings.CreateDirection.Above
                    offsetX = -CInt(Math.Floor(settings.TextChipDefaultCreateSize.Width / 2)) 'TextOffset
                    offsetY = 1 'TextOffset
                Case AppSettings.CreateDirection.LeftAbove
                    offsetX = -settings.TextChipDefaultCreateSize.Width 'TextOffset
                    offsetY = 0 'TextOffset
                Case AppSettings.CreateDirection.RightAbove
                    offsetX = 1 'TextOffset
                    offsetY = 0 'TextOffset
                Case AppSettings.CreateDirection.Inner
                    offsetX = -CInt(Math.Floor(settings.TextChipDefaultCreateSize.Width / 2)) 'TextOffset
                    offsetY = -settings.TextChipDefaultCreateSize.Height
            End Select

            If Not graph.HasNodeAt(x + offsetX, y + offsetY) Then
                Dim caption As TextOverlay = New TextOverlay(CStr(GetFileNameForDisplay(text, settings.TextChipDefaultCreateTextType)))
                caption.Size = settings.TextChipDefaultCreateSize
                caption.Alignment = settings.TextChipDefaultCreateAlign
                caption.Label = node
                graph.PlaceNode(caption, x + offsetX, y + offsetY)
                node.Label = caption
            End If
        End If
        Return node
    End Function

    ''' <summary>
    ''' A folder is passed as its quoted path; anything else gets Windows Explorer's "/select,"
    ''' switch, which opens the containing folder with the item selected. The quotes keep paths with
    ''' spaces in one argument.
    ''' </summary>
    Public Shared Function GetExplorerArgument(ByVal item As IconItem) As String
        If item.IsFolder Then
            Return """" & item.DirectoryPath & """"
        Else
            Return "/select,""" & item.DirectoryPath & """"
        End If
    End Function
    ''' <summary>
    ''' Turns the label into a colour swatch named in padded text, with the inverse colour as text
    ''' so it stays readable: navy (0, 0, 128) gets text in (255, 255, 127).
    ''' </summary>
    Public Shared Sub StyleLabel(ByVal target As Label, ByVal backColor As Color)
        target.TextAlign = ContentAlignment.MiddleCenter
        target.BackColor = backColor
        target.Text = "   " & GetColorName(backColor) & "   "
        target.ForeColor = Invert(backColor)
    End Sub
End Class
