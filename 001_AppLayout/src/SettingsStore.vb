' Reads and writes the application's layout as XML: a set of keyed layers, each holding positioned
' diagram elements, plus hotkeys keyed by trigger. LoadFile walks the root's layers and hotkeys
' children and builds each layer's elements through per-tag loaders. Only after every layer is in
' Layers does it run ResolveLinks, which turns stored positions and layer keys into object
' references. SaveFile mirrors this with the same tag and attribute names, turning references back
' into positions and keys, so each Load and Save pair must change together. Multi-part values such
' as positions, sizes and colors are comma-joined strings read back with GraphicsUtil.SplitField.
Imports System.Xml

Public Class SettingsStore
    ''' <summary>
    ''' Maps a key to each layer. Both loading and ResetLayers keep the dictionary key equal to that
    ''' layer's LayerKey, which ResolveLinks relies on when it looks up gate targets.
    ''' </summary>
    Public Property Layers() As Dictionary(Of String, NodeGraph)
        Get
            Return Me._layers
        End Get
        Set(ByVal value As Dictionary(Of String, NodeGraph))
            Me._layers = value
        End Set
    End Property
    Private _layers As Dictionary(Of String, NodeGraph)

    ''' <summary>
    ''' Keyed by each hotkey's Trigger, so there is one hotkey per trigger. A file with two hotkeys
    ''' sharing a trigger makes Add throw, and LoadFile then returns False.
    ''' </summary>
    Public Property Hotkeys() As Dictionary(Of AppSettings.ShapeKind, ShortcutLabel)
        Get
            Return Me._hotkeys
        End Get
        Set(ByVal value As Dictionary(Of AppSettings.ShapeKind, ShortcutLabel))
            Me._hotkeys = value
        End Set
    End Property
    Private _hotkeys As Dictionary(Of AppSettings.ShapeKind, ShortcutLabel)

    ''' <summary>
    ''' Returns the layer under the first key the dictionary enumerates. It needs at least one
    ''' layer: with none, the indexer runs on an empty dictionary and throws KeyNotFoundException.
    ''' </summary>
    Public ReadOnly Property FirstLayer() As NodeGraph
        Get
            Dim k As String = ""
            For Each _k As String In Me.Layers.Keys
                k = _k
                Exit For
            Next _k
            Return Me.Layers(k)
        End Get
    End Property

    ''' <summary>
    ''' Empties both dictionaries and leaves exactly one empty layer, so FirstLayer has something to
    ''' return afterwards.
    ''' </summary>
    Public Sub ResetLayers()
        Me.Hotkeys.Clear()
        Me.Layers.Clear()
        ' The timestamp, 14 digits, is both the dictionary key and the LayerKey, matching how
        ' LoadLayers keys layers by LayerKey.
        Dim key As String = Now.ToString("yyyyMMddhhmmss")
        Dim layr As New NodeGraph
        ' Count is read after Clear and before Add, so the title is always "Layer 0".
        layr.Title = "Layer " & Me.Layers.Count
        layr.LayerKey = key
        Me.Layers.Add(key, layr)
    End Sub

    ''' <summary>
    ''' Returns False without touching Layers or Hotkeys when the file is missing. Any exception
    ''' during parsing or loading is logged and gives False, but Layers and Hotkeys keep whatever
    ''' was loaded before the exception.
    ''' </summary>
    Public Function LoadFile(ByVal path As String) As Boolean
        If Not System.IO.File.Exists(path) Then
            Return False
        End If
        Dim xmlDoc As XmlDocument = Nothing
        Try
            xmlDoc = New XmlDocument
            ' With no resolver set, external resources referenced by the document are not fetched
            ' during Load.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(path)
            ' Only the first element named root is read, and its children are dispatched by name;
            ' unknown names are skipped. Each child must be an element, because the loop variable
            ' is typed XmlElement and any other node kind fails the cast and ends the load as
            ' failed.
            For Each item As XmlElement In xmlDoc.GetElementsByTagName("root").Item(0).ChildNodes
                Select Case item.Name
                    Case "layers"
                        LoadLayers(item)
                    Case "hotkeys"
                        LoadHotkeys(item)
                End Select
            Next item

            Return True
        Catch ex As Exception
            ErrorLogger.LogError(ex.ToString)
            Return False
        Finally
            xmlDoc = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Clears Layers first, so a reload replaces the layers instead of merging with them.
    ''' ResolveLinks must come last, because a gate may name a layer that appears later in the file.
    ''' </summary>
    Private Sub LoadLayers(ByVal node As XmlElement)
        Dim lr As NodeGraph
        Me.Layers.Clear()
        For Each lrNode As XmlElement In node.ChildNodes
            lr = LoadLayer(lrNode)
            ' LayerKey is the dictionary key. Two layers with the same key attribute make Add
            ' throw, which fails the whole load.
            Me.Layers.Add(lr.LayerKey, lr)
        Next lrNode

        ResolveLinks()
    End Sub
    ''' <summary>
    ''' Expects the element container (the chips element that SaveLayer writes) as the first child,
    ''' with its children being the elements. A missing key or name attribute gives Nothing, and
    ''' reading its Value throws, which fails the load.
    ''' </summary>
    Private Function LoadLayer(ByVal node As XmlElement) As NodeGraph
        Dim lr As New NodeGraph
        lr.LayerKey = node.Attributes("key").Value
        lr.Title = node.Attributes("name").Value

        Dim c As DiagramElement
        For Each cNode As XmlElement In node.ChildNodes(0).ChildNodes
            c = LoadElement(cNode)
            lr.AddNode(c)
        Next cNode

        Return lr
    End Function
    ''' <summary>
    ''' Picks the loader by tag name. Any other tag yields Nothing, which is passed on to AddNode as
    ''' it is.
    ''' </summary>
    Private Function LoadElement(ByVal node As XmlElement) As DiagramElement
        Dim c As DiagramElement = Nothing
        Select Case node.Name
            Case "icon"
                c = LoadIcon(node)
            Case "text"
                c = LoadText(node)
            Case "gate"
                c = LoadGate(node)
            Case "ghost"
                c = LoadGhost(node)
        End Select
        Return c
    End Function
    Private Function LoadIcon(ByVal node As XmlElement) As IconItem
        Dim ic As New IconItem
        ' position is "column,row" and size is "width,height", each split into fields 0 and 1. For
        ' example, position "3,5" gives Column 3 and Row 5.
        ic.Column = GraphicsUtil.SplitField(node.Attributes("position").Value, 0)
        ic.Row = GraphicsUtil.SplitField(node.Attributes("position").Value, 1)
        ic.Size = New System.Drawing.Size(GraphicsUtil.SplitField(node.Attributes("size").Value, 0), GraphicsUtil.SplitField(node.Attributes("size").Value, 1))
        ic.Arguments = node.Attributes("argument").Value
        ic.ParentDirectory = node.Attributes("workingdirectory").Value
        ic.WindowStyle = node.Attributes("windowstyle").Value
        ic.DisplayName = node.Attributes("caption").Value
        ' An empty relateposition means no related element. Otherwise the stored Column,Row goes
        ' into RelatedPosition, and ResolveLinks turns it into Label via NodeAt.
        If node.Attributes("relateposition").Value <> "" Then
            ic.HasRelatedPosition = True
            ic.RelatedPosition = New System.Drawing.Point(GraphicsUtil.SplitField(node.Attributes("relateposition").Value, 0), GraphicsUtil.SplitField(node.Attributes("relateposition").Value, 1))
        Else
            ic.HasRelatedPosition = False
        End If
        ' InnerText joins the text of all descendants, but the image children that SaveIcon writes
        ' carry only attributes, so this is the directory path text alone.
        ic.DirectoryPath = node.InnerText

        ' Element names pair with properties as large to Small, extra to Medium and superextra to
        ' Large. SaveIcon writes the same pairing, so both sides must change together.
        For Each iNode As XmlNode In node.ChildNodes
            If TypeOf iNode Is XmlElement Then
                For Each iNodeChild As XmlNode In iNode.ChildNodes
                    Select Case iNodeChild.Name
                        Case "large"
                            ic.SmallIconPath = iNodeChild.Attributes("file").Value
                            ic.UseSmallIcon = iNodeChild.Attributes("enabled").Value
                        Case "extra"
                            ic.MediumIconPath = iNodeChild.Attributes("file").Value
                            ic.UseMediumIcon = iNodeChild.Attributes("enabled").Value
                        Case "superextra"
                            ic.LargeIconPath = iNodeChild.Attributes("file").Value
                            ic.UseLargeIcon = iNodeChild.Attributes("enabled").Value
                    End Select
                Next iNodeChild
            End If
        Next iNode
        ic.MarkDeleted()

        Return ic
    End Function
    Private Function LoadText(ByVal node As XmlElement) As TextOverlay
        Dim tx As New TextOverlay
        tx.Column = GraphicsUtil.SplitField(node.Attributes("position").Value, 0)
        tx.Row = GraphicsUtil.SplitField(node.Attributes("position").Value, 1)
        tx.Size = New System.Drawing.Size(GraphicsUtil.SplitField(node.Attributes("size").Value, 0), GraphicsUtil.SplitField(node.Attributes("size").Value, 1))
        tx.TextFont = GraphicsUtil.ParseFont(node.Attributes("font").Value)
        ' Colors are stored as A,R,G,B, the order JoinValues writes them and Color.FromArgb takes
        ' them; "255,0,0,255" is opaque blue. FromArgb throws for a component outside 0 to 255,
        ' failing the load.
        tx.TextColor = System.Drawing.Color.FromArgb(GraphicsUtil.SplitField(node.Attributes("forecolor").Value, 0), GraphicsUtil.SplitField(node.Attributes("forecolor").Value, 1), GraphicsUtil.SplitField(node.Attributes("forecolor").Value, 2), GraphicsUtil.SplitField(node.Attributes("forecolor").Value, 3))
        tx.OutlineColor = System.Drawing.Color.FromArgb(GraphicsUtil.SplitField(node.Attributes("backcolor").Value, 0), GraphicsUtil.SplitField(node.Attributes("backcolor").Value, 1), GraphicsUtil.SplitField(node.Attributes("backcolor").Value, 2), GraphicsUtil.SplitField(node.Attributes("backcolor").Value, 3))
        tx.Alignment = node.Attributes("align").Value
        If node.Attributes("relateposition").Value <> "" Then
            tx.HasRelatedPosition = True
            tx.RelatedPosition = New System.Drawing.Point(GraphicsUtil.SplitField(node.Attributes("relateposition").Value, 0), GraphicsUtil.SplitField(node.Attributes("relateposition").Value, 1))
        Else
            tx.HasRelatedPosition = False
        End If
        ' Any error while reading backgroundfigure, such as the attribute being absent, leaves
        ' Shape unchanged and the load goes on. It is the only attribute in these loaders handled
        ' this way.
        On Error Resume Next
        tx.Shape = node.Attributes("backgroundfigure").Value
        ' Restores default error handling, so later failures in this method reach LoadFile's
        ' Catch.
        On Error GoTo 0
        tx.Content = node.InnerText

        Return tx
    End Function
    Private Function LoadGate(ByVal node As XmlElement) As GradientShape
        Dim gt As New GradientShape
        gt.Column = GraphicsUtil.SplitField(node.Attributes("position").Value, 0)
        gt.Row = GraphicsUtil.SplitField(node.Attributes("position").Value, 1)
        gt.Size = New System.Drawing.Size(GraphicsUtil.SplitField(node.Attributes("size").Value, 0), GraphicsUtil.SplitField(node.Attributes("size").Value, 1))
        ' Only the key is kept here. The target layer may come later in the file, so ResolveLinks
        ' fills EndPort once every layer exists.
        gt.TargetLayerKey = node.Attributes("tolayer").Value
        ' toposition is stored as "x,y" and split into OffsetX and OffsetY.
        gt.OffsetX = GraphicsUtil.SplitField(node.Attributes("toposition").Value, 0)
        gt.OffsetY = GraphicsUtil.SplitField(node.Attributes("toposition").Value, 1)
        gt.OutlineColor = System.Drawing.Color.FromArgb(GraphicsUtil.SplitField(node.Attributes("color").Value, 0), GraphicsUtil.SplitField(node.Attributes("color").Value, 1), GraphicsUtil.SplitField(node.Attributes("color").Value, 2), GraphicsUtil.SplitField(node.Attributes("color").Value, 3))
        gt.Figure = node.Attributes("figure").Value

        Return gt
    End Function
    Private Function LoadGhost(ByVal node As XmlElement) As PolygonNode
        Dim gs As New PolygonNode
        gs.Column = GraphicsUtil.SplitField(node.Attributes("position").Value, 0)
        gs.Row = GraphicsUtil.SplitField(node.Attributes("position").Value, 1)
        gs.Size = New System.Drawing.Size(GraphicsUtil.SplitField(node.Attributes("size").Value, 0), GraphicsUtil.SplitField(node.Attributes("size").Value, 1))
        gs.FillColor = System.Drawing.Color.FromArgb(GraphicsUtil.SplitField(node.Attributes("color").Value, 0), GraphicsUtil.SplitField(node.Attributes("color").Value, 1), GraphicsUtil.SplitField(node.Attributes("color").Value, 2), GraphicsUtil.SplitField(node.Attributes("color").Value, 3))
        gs.Figure = node.Attributes("figure").Value

        Return gs
    End Function
    ''' <summary>
    ''' Runs over every loaded layer and element. A tolayer naming a key that is not in Layers makes
    ''' the indexer throw, which fails the whole load.
    ''' </summary>
    Private Sub ResolveLinks()
        For Each lr As NodeGraph In Me.Layers.Values
            For Each c As DiagramElement In lr.Values
                If c.HasRelatedPosition Then
                    ' The RelatedPosition column and row are replaced by the element found there in the
                    ' same layer.
                    c.Label = lr.NodeAt(c.RelatedPosition.X, c.RelatedPosition.Y)
                End If
                If TypeOf c Is GradientShape Then
                    Dim gt As GradientShape = CType(c, GradientShape)
                    If gt.TargetLayerKey <> "" Then
                        ' TargetLayerKey holds the key read from tolayer. Empty means the gate
                        ' links nowhere.
                        gt.EndPort = Me.Layers(gt.TargetLayerKey)
                    End If
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Clears the dictionary before filling it, so the file's hotkeys replace the current ones.
    ''' </summary>
    Private Sub LoadHotkeys(ByVal node As XmlElement)
        Dim ht As ShortcutLabel
        Me.Hotkeys.Clear()
        For Each htNode As XmlElement In node.ChildNodes
            ht = LoadHotkey(htNode)
            Me.Hotkeys.Add(ht.Trigger, ht)
        Next htNode
    End Sub
    Private Function LoadHotkey(ByVal node As XmlElement) As ShortcutLabel
        Dim ht As New ShortcutLabel
        ' Trigger and IsDoubled are filled from attribute strings by Visual Basic's implicit
        ' conversion. A value that does not convert throws and fails the load.
        ht.Trigger = node.Attributes("trigger").Value
        ht.LayerKey = node.Attributes("layer").Value
        ht.Location = New Point(GraphicsUtil.SplitField(node.Attributes("startposition").Value, 0), GraphicsUtil.SplitField(node.Attributes("startposition").Value, 1))
        ht.IsDoubled = node.Attributes("tenkeyareavisible").Value

        Return ht
    End Function

    '-------------------------------------------------------------------------------

    Public Function SaveFile(ByVal path As String)
        ' Unlike LoadFile, nothing is caught here: a failure while building or saving the document
        ' propagates to the caller, and True comes back only after Save returns.
        Dim xdoc As New XmlDocument
        Dim xdec = xdoc.CreateXmlDeclaration("1.0", "utf-8", "no")
        xdoc.AppendChild(xdec)
        Dim pnode = xdoc.CreateElement("root")
        xdoc.AppendChild(pnode)

        ' Layers are written before hotkeys. LoadFile accepts either order, since it dispatches on
        ' the element name.
        Me.SaveLayers(xdoc, pnode)
        Me.SaveHotkeys(xdoc, pnode)

        xdoc.Save(path)
        Return True
    End Function
    ''' <summary>
    ''' Layers are written in the order Layers.Values yields them, and LoadLayers adds them back in
    ''' that order.
    ''' </summary>
    Private Sub SaveLayers(ByVal xdoc As XmlDocument, ByVal pnode As XmlNode)
        Dim lsNode As XmlElement = xdoc.CreateElement("layers")
        pnode.AppendChild(lsNode)

        For Each lr As NodeGraph In Me.Layers.Values
            ' Only layers in Normal mode are written. Layers in any other mode are absent from
            ' the saved file and gone after the next load, and SaveGate writes no link to them.
            If lr.Mode = NodeGraph.NodeMode.Normal Then
                Me.SaveLayer(xdoc, lsNode, lr)
            End If
        Next
    End Sub
    ''' <summary>
    ''' The chips element is appended first and is the layer's only child, which LoadLayer relies on
    ''' when it reads ChildNodes(0).
    ''' </summary>
    Private Sub SaveLayer(ByVal xdoc As XmlDocument, ByVal pnode As XmlNode, ByVal lr As NodeGraph)
        Dim lrNode As XmlElement = xdoc.CreateElement("layer")
        pnode.AppendChild(lrNode)
        Me.AddAttribute(xdoc, lrNode, "key", lr.LayerKey)
        Me.AddAttribute(xdoc, lrNode, "name", lr.Title)

        Dim csNode As XmlElement = xdoc.CreateElement("chips")
        lrNode.AppendChild(csNode)
        For Each c As DiagramElement In lr.Values
            Me.SaveElement(xdoc, csNode, c)
        Next
    End Sub
    ''' <summary>
    ''' The first matching type wins and the remaining checks are skipped. An element of none of the
    ''' four types writes nothing.
    ''' </summary>
    Private Sub SaveElement(ByVal xdoc As XmlDocument, ByVal pnode As XmlNode, ByVal c As DiagramElement)
        If TypeOf c Is IconItem Then
            Me.SaveIcon(xdoc, pnode, CType(c, IconItem))
            Exit Sub
        End If
        If TypeOf c Is TextOverlay Then
            Me.SaveText(xdoc, pnode, CType(c, TextOverlay))
            Exit Sub
        End If
        If TypeOf c Is GradientShape Then
            Me.SaveGate(xdoc, pnode, CType(c, GradientShape))
            Exit Sub
        End If
        If TypeOf c Is PolygonNode Then
            Me.SaveGhost(xdoc, pnode, CType(c, PolygonNode))
            Exit Sub
        End If
    End Sub
    Private Sub SaveIcon(ByVal xdoc As XmlDocument, ByVal pnode As XmlNode, ByVal ic As IconItem)
        Dim icNode As XmlElement = xdoc.CreateElement("icon")
        pnode.AppendChild(icNode)
        Me.AddAttribute(xdoc, icNode, "position", Me.JoinValues(ic.Column, ic.Row))
        Me.AddAttribute(xdoc, icNode, "size", Me.JoinValues(ic.Size.Width, ic.Size.Height))
        Me.AddAttribute(xdoc, icNode, "argument", ic.Arguments)
        Me.AddAttribute(xdoc, icNode, "workingdirectory", ic.ParentDirectory)
        Me.AddAttribute(xdoc, icNode, "windowstyle", ic.WindowStyle)
        Me.AddAttribute(xdoc, icNode, "caption", ic.DisplayName)
        ' Writes the related element's own Column,Row, the inverse of ResolveLinks. For example, a
        ' Label at column 3, row 5 is saved as "3,5" and resolved again through NodeAt on load.
        If Not ic.Label Is Nothing Then
            Me.AddAttribute(xdoc, icNode, "relateposition", Me.JoinValues(ic.Label.Column, ic.Label.Row))
        Else
            Me.AddAttribute(xdoc, icNode, "relateposition", "")
        End If
        ' Setting InnerText replaces all child nodes of the element, so it must happen before the
        ' image child is appended, or the image data would be lost.
        icNode.InnerText = ic.DirectoryPath

        Dim iNode As XmlElement = xdoc.CreateElement("image")
        icNode.AppendChild(iNode)
        Dim lNode As XmlElement = xdoc.CreateElement("large")
        iNode.AppendChild(lNode)
        Me.AddAttribute(xdoc, lNode, "file", ic.SmallIconPath)
        ' Each enabled flag becomes text through AddAttribute's String parameter and is converted
        ' back by LoadIcon.
        Me.AddAttribute(xdoc, lNode, "enabled", ic.UseSmallIcon)
        Dim eNode As XmlElement = xdoc.CreateElement("extra")
        iNode.AppendChild(eNode)
        Me.AddAttribute(xdoc, eNode, "file", ic.MediumIconPath)
        Me.AddAttribute(xdoc, eNode, "enabled", ic.UseMediumIcon)
        Dim sNode As XmlElement = xdoc.CreateElement("superextra")
        iNode.AppendChild(sNode)
        Me.AddAttribute(xdoc, sNode, "file", ic.LargeIconPath)
        Me.AddAttribute(xdoc, sNode, "enabled", ic.UseLargeIcon)
    End Sub
    Private Sub SaveText(ByVal xdoc As XmlDocument, ByVal pnode As XmlNode, ByVal tx As TextOverlay)
        Dim txNode As XmlElement = xdoc.CreateElement("text")
        pnode.AppendChild(txNode)
        Me.AddAttribute(xdoc, txNode, "position", Me.JoinValues(tx.Column, tx.Row))
        Me.AddAttribute(xdoc, txNode, "size", Me.JoinValues(tx.Size.Width, tx.Size.Height))
        ' Written as family,size,style by SerializeFont and read back by ParseFont, e.g.
        ' "Arial,9.5,1". The size is in invariant notation, so a decimal comma cannot add a field.
        Me.AddAttribute(xdoc, txNode, "font", GraphicsUtil.SerializeFont(tx.TextFont))
        Me.AddAttribute(xdoc, txNode, "forecolor", Me.JoinValues(tx.TextColor.A, tx.TextColor.R, tx.TextColor.G, tx.TextColor.B))
        Me.AddAttribute(xdoc, txNode, "backcolor", Me.JoinValues(tx.OutlineColor.A, tx.OutlineColor.R, tx.OutlineColor.G, tx.OutlineColor.B))
        Me.AddAttribute(xdoc, txNode, "align", tx.Alignment)
        If Not tx.Label Is Nothing Then
            Me.AddAttribute(xdoc, txNode, "relateposition", Me.JoinValues(tx.Label.Column, tx.Label.Row))
        Else
            Me.AddAttribute(xdoc, txNode, "relateposition", "")
        End If
        ' backgroundfigure is always written, even though LoadText tolerates its absence.
        Me.AddAttribute(xdoc, txNode, "backgroundfigure", tx.Shape)
        ' The text element gets no child elements, so on load InnerText returns exactly this
        ' content.
        txNode.InnerText = tx.Content
    End Sub
    Private Sub SaveGate(ByVal xdoc As XmlDocument, ByVal pnode As XmlNode, ByVal gt As GradientShape)
        Dim gtNode As XmlElement = xdoc.CreateElement("gate")
        pnode.AppendChild(gtNode)
        Me.AddAttribute(xdoc, gtNode, "position", Me.JoinValues(gt.Column, gt.Row))
        Me.AddAttribute(xdoc, gtNode, "size", Me.JoinValues(gt.Size.Width, gt.Size.Height))
        ' Treating a target that is not in Normal mode as no target keeps every saved key pointing
        ' at a written layer. A key for a dropped layer would make the lookup in ResolveLinks
        ' throw on reload.
        If gt.EndPort Is Nothing OrElse gt.EndPort.Mode <> NodeGraph.NodeMode.Normal Then
            Me.AddAttribute(xdoc, gtNode, "tolayer", "")
        Else
            ' The layer's LayerKey is written because LoadLayers keys Layers by LayerKey, and
            ' ResolveLinks looks the target up by that key. An empty value means the gate has no
            ' target.
            Me.AddAttribute(xdoc, gtNode, "tolayer", gt.EndPort.LayerKey)
        End If
        Me.AddAttribute(xdoc, gtNode, "toposition", Me.JoinValues(gt.OffsetX, gt.OffsetY))
        Me.AddAttribute(xdoc, gtNode, "color", Me.JoinValues(gt.OutlineColor.A, gt.OutlineColor.R, gt.OutlineColor.G, gt.OutlineColor.B))
        Me.AddAttribute(xdoc, gtNode, "figure", gt.Figure)
    End Sub
    Private Sub SaveGhost(ByVal xdoc As XmlDocument, ByVal pnode As XmlNode, ByVal gh As PolygonNode)
        Dim ghNode As XmlElement = xdoc.CreateElement("ghost")
        pnode.AppendChild(ghNode)
        Me.AddAttribute(xdoc, ghNode, "position", Me.JoinValues(gh.Column, gh.Row))
        Me.AddAttribute(xdoc, ghNode, "size", Me.JoinValues(gh.Size.Width, gh.Size.Height))
        Me.AddAttribute(xdoc, ghNode, "color", Me.JoinValues(gh.FillColor.A, gh.FillColor.R, gh.FillColor.G, gh.FillColor.B))
        Me.AddAttribute(xdoc, ghNode, "figure", gh.Figure)
    End Sub
    Private Sub SaveHotkeys(ByVal xdoc As XmlDocument, ByVal pnode As XmlNode)
        Dim hksNode As XmlElement = xdoc.CreateElement("hotkeys")
        pnode.AppendChild(hksNode)

        For Each hk As ShortcutLabel In Me.Hotkeys.Values
            Me.SaveHotkey(xdoc, hksNode, hk)
        Next
    End Sub
    Private Sub SaveHotkey(ByVal xdoc As XmlDocument, ByVal pnode As XmlNode, ByVal hk As ShortcutLabel)
        Dim hkNode As XmlElement = xdoc.CreateElement("hotkey")
        pnode.AppendChild(hkNode)
        Me.AddAttribute(xdoc, hkNode, "trigger", hk.Trigger)
        Me.AddAttribute(xdoc, hkNode, "layer", hk.LayerKey)
        ' The location is saved as "x,y" under startposition, the attribute LoadHotkey splits back
        ' into X and Y.
        Me.AddAttribute(xdoc, hkNode, "startposition", Me.JoinValues(hk.Location.X, hk.Location.Y))
        Me.AddAttribute(xdoc, hkNode, "tenkeyareavisible", hk.IsDoubled)
    End Sub

    '-------------------------------------------------------------------------------

    Private Function JoinValues(ByVal ParamArray args() As String) As String
        ' Each argument arrives as a String, so numbers and color bytes are converted before
        ' joining; JoinValues(255, 0, 128, 0) gives "255,0,128,0". Field n of the result is
        ' argument n as long as no value contains a comma.
        Return String.Join(",", args)
    End Function
    Private Sub AddAttribute(ByVal xdoc As XmlDocument, ByVal pnode As XmlNode, ByVal aname As String, ByVal pvalue As String)
        ' Creates the attribute through xdoc so that it belongs to the same document as pnode
        ' before it is appended. Each caller writes a given attribute name once per element.
        Dim attr As XmlAttribute = xdoc.CreateAttribute(aname)
        attr.Value = pvalue
        pnode.Attributes.Append(attr)
    End Sub

    '-------------------------------------------------------------------------------

    Public Sub New()
        ' Both dictionaries exist from construction, so the loaders and ResetLayers can call Clear
        ' without checking for Nothing; the property setters can still replace them.
        Me.Layers = New Dictionary(Of String, NodeGraph)
        Me.Hotkeys = New Dictionary(Of AppSettings.ShapeKind, ShortcutLabel)
    End Sub
End Class
