' Holds the application's user settings (mouse and launcher controls, background, layer
' perspective, grid, captions, text and gate chip defaults, title, ten-key guidance, centre guide,
' radar and coordinate guide) and persists them as an XML file under the user's roaming
' application-data folder. The constructor fixes the file path and loads it through LoadFromFile,
' which parses the document and hands it to ReadFromXml. When the file is missing or unreadable,
' it falls back to ApplyDefaults, and on a first run it also switches to the tutorial layer set.
' SaveToFile runs the other way: BuildXml writes every persisted property under the same element
' paths that ReadFromXml queries, so the two methods must be edited together. Clone, CopyFrom and
' CopyChipsFrom move values between instances by reference, and Dispose releases the fonts, icon
' bitmaps and thumbnail cache the instance holds.
Imports System.IO
Public Class AppSettings
    Implements IDisposable
    Implements ICloneable

#Region "フィールド"
#Region "ファイル"
    ''' <summary>
    ''' Assigned once in the constructor, before LoadFromFile runs, and never reassigned afterwards.
    ''' LoadFromFile and SaveToFile both read it, so the file read at start-up is the one a later
    ''' save overwrites.
    ''' </summary>
    Private m_SettingFilePath As String
    ''' <summary>
    ''' Saved as root/layersetfile and read first in ReadFromXml. Neither ApplyDefaults helper
    ''' touches it. The constructor sets the tutorial layer-set path only when no settings file
    ''' exists; otherwise it holds whatever text the file contained.
    ''' </summary>
    Public Property LayerSetFile() As String
        Get
            Return m_LayerSetFile
        End Get
        Set(ByVal Value As String)
            m_LayerSetFile = Value
        End Set
    End Property
    Private m_LayerSetFile As String
#End Region
#Region "コントロール"
#Region "マウス復帰"
    ''' <summary>
    ''' Persisted as control/mouserestore. The file stores the Boolean as "True" or "False" text,
    ''' which ReadFromXml turns back with CBool.
    ''' </summary>
    Public Property MouseRestore() As Boolean
        Get
            Return m_MouseRestore
        End Get
        Set(ByVal Value As Boolean)
            m_MouseRestore = Value
        End Set
    End Property
    Private m_MouseRestore As Boolean
#End Region
#Region "キャプション種別"
    ''' <summary>
    ''' Stored by numeric value (0, 1 or 2) for both CaptionDefaultType and
    ''' TextChipDefaultCreateTextType. Renumbering or reordering a member therefore changes what
    ''' existing settings files mean.
    ''' </summary>
    Public Enum CaptionKind
        Filename = 0
        TrimExt = 1
        FullPath = 2
    End Enum
#End Region
#Region "ファイル入出力"
    ''' <summary>
    ''' Tells the constructor which fallback to take. Success keeps the loaded values, LoadError
    ''' applies defaults, and FileNotFound applies defaults and also starts the tutorial.
    ''' </summary>
    Private Enum LoadResult
        Success = 0
        FileNotFound = 1
        LoadError = 2
    End Enum
    ''' <summary>
    ''' Returns FileNotFound without touching any property when the settings file does not exist.
    ''' Otherwise it parses the file and lets ReadFromXml assign properties one by one. If that
    ''' fails, the user sees a warning box and the result is LoadError, while any properties
    ''' ReadFromXml assigned before stopping keep their values until the caller overwrites them.
    ''' </summary>
    Private Function LoadFromFile() As LoadResult
        Dim l_serialzeObject As New Xml.XmlDocument()
        ' With no resolver, Load does not fetch external DTDs or entities referenced from the
        ' file, so parsing works only from the file's own contents.
        l_serialzeObject.XmlResolver = Nothing

        ' File.Exists also returns False when the path cannot be accessed, and that case is then
        ' handled exactly like a first run with no file.
        If System.IO.File.Exists(m_SettingFilePath) Then
            ' A file that is not well-formed XML is read as an empty document, which ReadFromXml
            ' rejects like any other unreadable file.
            Try
                ' Only XmlException is caught around Load. I/O or access errors raised while
                ' reading the file are not caught here and propagate out through the constructor.
                l_serialzeObject.Load(m_SettingFilePath)
            Catch ex As Xml.XmlException
                l_serialzeObject.RemoveAll()
            End Try
            If (Not ReadFromXml(l_serialzeObject)) Then
                ' The message box is shown from inside the constructor, so creating an AppSettings
                ' over an unreadable file blocks until the user dismisses it.
                System.Windows.Forms.MessageBox.Show("設定情報の取得でエラーが発生しました。既定値で起動します。", "設定取得エラー", Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
                Return LoadResult.LoadError
            End If
        Else
            ' Returning before any assignment means that, on a first run, the constructor's
            ' presets and ApplyDefaults alone decide the state.
            Return LoadResult.FileNotFound
        End If
        Return LoadResult.Success
    End Function
    ''' <summary>
    ''' Serialises the current values through BuildXml and overwrites the settings file at
    ''' m_SettingFilePath. The result is always True. A failure to create the folder or write the
    ''' file surfaces as an exception from the framework calls, not as False.
    ''' </summary>
    Public Function SaveToFile() As Boolean
        Dim l_serialzeObject As Xml.XmlDocument
        ' The whole document is built in memory before any folder check or write, so an exception
        ' while building leaves the existing file untouched.
        l_serialzeObject = Me.BuildXml()

        ' The folder may not exist yet, because loading never creates it. CreateDirectory also
        ' creates any missing parent folders along the path.
        If (Not System.IO.Directory.Exists(Path.GetDirectoryName(m_SettingFilePath))) Then
            System.IO.Directory.CreateDirectory(Path.GetDirectoryName(m_SettingFilePath))
        End If

        ' Save replaces the whole file. Values kept only in memory, such as MouseWheelZoomLimit,
        ' ReloadOnOpen, LinkExtensions and ShowTutorial, are not part of it.
        l_serialzeObject.Save(m_SettingFilePath)

        Return True
    End Function

    ''' <summary>
    ''' Resets both the general and the chip settings. The two helpers assign disjoint sets of
    ''' properties, so their order does not matter. LayerSetFile, DebugStatus, MouseWheelZoomLimit
    ''' and ReloadOnOpen are left as they were.
    ''' </summary>
    Public Sub ApplyDefaults()
        Me.ApplyGeneralDefaults()
        Me.ApplyChipDefaults()
    End Sub
#End Region
#Region "設定値を初期化"
    ''' <summary>
    ''' Resets only the text-chip defaults. The gate-chip defaults are assigned in
    ''' ApplyGeneralDefaults, even though CopyChipsFrom treats text and gate chips as one group.
    ''' Each call creates a new Font object, which Dispose later releases along with the other font
    ''' properties.
    ''' </summary>
    Public Sub ApplyChipDefaults()
        Me.TextChipDefaultFont = New Font("MSゴシック", 10) '文字チップ既定フォント
        Me.TextChipDefaultForeColor = Color.White '文字チップ既定文字色
        Me.TextChipDefaultBackColor = Color.Transparent '文字チップ既定背景色
        Me.TextChipDefaultCreate = True '既定文字チップを優先に作成するか
        Me.TextChipDefaultCreateDirection = CreateDirection.RightAbove '文字方向の既定値
        Me.TextChipDefaultCreateTextType = CaptionKind.Filename
        ' Written to the file as two joined fields, width first, and split back by field index 0
        ' and 1 in ReadFromXml. With this default the stored fields are 2 and 1.
        Me.TextChipDefaultCreateSize = New Size(2, 1) '一文字の幅
        Me.TextChipDefaultCreateAlign = TextOverlay.AnchorPosition.MiddleLeft

    End Sub
#End Region
#Region "設定値を既値に"
    ''' <summary>
    ''' Assigns the default for every persisted setting except LayerSetFile, DebugStatus and the
    ''' text-chip group. That covers controls, background, layers, grid, caption, gate chip, title,
    ''' ten-key guidance, centre guide, radar and coordinate guide. Every font default here creates
    ''' a new Font object owned by this instance.
    ''' </summary>
    Public Sub ApplyGeneralDefaults()
        Me.MouseRestore = True 'drawでマウス復帰
    'コントロール(操作)
        '-----マウス
        Me.KeepLastLayer = False  '最終レイヤーでの操作を残す
        ' InvertMode.Normal has the value 1, so with these defaults the direction of each movement
        ' is kept. Inverted has the value -1 and flips the sign.
        Me.MouseInvertX = InvertMode.Normal 'カーソルの左右を反転する
        Me.MouseInvertY = InvertMode.Normal 'カーソルの上下を反転する
        Me.MouseInvertWheel = InvertMode.Normal   'ホイールの回転方向を反転する
        Me.MouseMoveRateX = 1 '左右移動量に乗ずる倍率
        Me.MouseMoveRateY = 1 '上下移動量に乗ずる倍率
        Me.MouseWheelZoomRate = 0.1 '奥行き量に乗ずる倍率
        '-----フォルダレイヤー展開
        Me.ExtendFolderLayer = True
        ' The DeployOrder member names are Japanese, but the file stores only the number, which is
        ' 0 for this default.
        Me.ExtendFolderFileDeployOrder = DeployOrder.左右優先 'ファイル配置順番
        Me.ExtendFolderSymbolColor = Color.Cyan 'フォルダ記号の色
        '-----ランチャートリガーについて
        Me.LauncherTriggerFileExecute = MouseButtons.Left 'ファイルの実行
        ' A file action and a folder action get the same button by default: Left for execute and
        ' extend, Middle for both explorer triggers. These are separate properties, so changing
        ' one does not change its pair.
        Me.LauncherTriggerFileExplorer = MouseButtons.Middle 'ファイルの場所を開く
        Me.LauncherTriggerFolderExtend = MouseButtons.Left 'フォルダ記号のファイルを展開
        Me.LauncherTriggerFolderExplorer = MouseButtons.Middle 'フォルダ記号の場所を開く
        Me.LauncherTriggerContextMenu = MouseButtons.Right 'コンテキストメニューの表示
        Me.LauncherTriggerBackward = MouseButtons.XButton1 '戻る
        Me.AnimationEffectSpeedRate = 1 '0.1秒で何単位(強制50%～)
        '-----何も当たっていない座標上でのボタントリガーについて
        Me.LauncherTriggerBlankVanish = MouseButtons.None
        ' MouseButtons.None (0) leaves both blank-area triggers without any button assigned by
        ' default, and 0 is what the file stores for them.
        Me.LauncherTriggerBlankBackward = MouseButtons.None

    '画面
        '-----背景
        Me.BackgroundSizeWidth = 0.5 '幅(比)
        Me.BackgroundSizeHeight = 0.6 '高さ(比)
        Me.BackgroundOpacity = 0.7 '不透明度
        Me.UseScreenshot = True '画面キャプチャ採用
        Me.PictureFileName = ""  '背景に描画する画像ファイル名(.png)
        Me.BackgroundColor = Color.Black
        '-----レイヤー
        Me.LayerSpanZ = 1 'ｚ空間(奥行き間隔)
        Me.IconMargin = 20 '横間隔
        Me.InitialZ = 1 '原点奥行き(ｚ)
        Me.PerspectivePower = 1 '遠近法の強さ
        Me.PerspectiveXRatio = 0.6 '中心を原点にした時の外側に拡散する比率(横)
        Me.PerspectiveYRatio = 0.6 '中心を原点にした時の外側に拡散する比率(縦)
        Me.FogDensity = 75 'フォグがかかっていく割合
        Me.RenderingDepth = 6 'レイヤー描画枚数
        Me.SelectColor1 = Color.Crimson '選択色
        Me.SelectColor2 = Color.Gold 'フォルダ選択色
        Me.IconSize = 48 'アイコンサイズ
        Me.BitmapThumbnailMaxSize = 256 '画像縮小表示最大サイズ
        '-----グリッド
        Me.GridVisible = True '表示非表示
        Me.GridColor = Color.SlateGray '色
        '-----キャプション
        Me.CaptionFont = New Font("ＭＳゴシック", 9)
        Me.CaptionBackColor = Color.LightSlateGray
        Me.CaptionForeColor = Color.Linen
        Me.CaptionOffsetY = 40
        ' CaptionKind.TrimExt has the value 1, so the file stores 1 for this default. Text chips
        ' default to Filename (0) in ApplyChipDefaults instead.
        Me.CaptionDefaultType = CaptionKind.TrimExt
        '-----ゲートチップ
        Me.GateChipDefaultColor = Color.LawnGreen  '既定の色
        ' GateFigure.Polygon6 has the value 3, and that number is what BuildXml writes under
        ' gatechip/defaultfigure.
        Me.GateChipDefaultFigure = GateFigure.Polygon6 '既定の記号
        '-----タイトル
        Me.TitleVisible = True  '表示非表示
        Me.TitleFont = New Font("MS UI Gothic", 18)  'フォント
        Me.TitleForeColor = Color.Lavender  '文字色
        Me.TitleDirection = TitlePlacement.BottomRight  '文字方向
        '-----ガイダンス
        Me.TenkeyOddColor = Color.AliceBlue    '奇数色
        Me.TenkeyEvenColor = Color.MediumAquamarine  '偶数色
        Me.TenkeyGuidanceType = ShortcutLabel.HintState.Whole  'ガイダンス描画タイプ
        ' The style flags are combined with Or, so the default ten-key font is both bold and
        ' italic. Whether the style survives a save depends on the SerializeFont and ParseFont
        ' pair.
        Me.TenkeyFont = New Font("Times new roman", 16, FontStyle.Bold Or FontStyle.Italic)  'フォント
        '-----中心点ガイド
        Me.CenterGuideVisible = False    '表示非表示
        Me.CenterGuideColor = Color.Crimson    '色
        '-----レーダー
        Me.RadarVisible = False   '表示非表示
        Me.RadarBlipColor = Color.White  'ブリップの色
        Me.RadarBackColor = Color.MidnightBlue '背景色
        Me.RadarVisibleAreaColor = Color.DarkOrange   '視界の色
        Me.RadarPosition = RadarAnchor.BottomLeft   '場所
        Me.RadarWidth = 100          '横幅
        '-----座標ガイド
        Me.GuidanceVisible = True ' 表示非表示
        Me.GuidanceFont = New Font("ＭＳ ゴシック", 10) '文字フォント
        Me.GuidanceDirection = GuidancePlacement.LeftTop
        Me.GuidanceForeColor = Color.NavajoWhite ' 文字色
        ' FromArgb with three components produces a fully opaque colour (alpha 255), here a dark
        ' grey with equal red, green and blue.
        Me.GuidanceBackColor = Color.FromArgb(65, 65, 65) ' 背景色

    End Sub
#End Region
#Region "設定ファイルから設定"
    ''' <summary>
    ''' Copies each setting from the document into its property, in the same group order that
    ''' BuildXml writes them. Every lookup assumes its node exists: a missing element makes
    ''' SelectSingleNode return Nothing and the following InnerText throw. A value rejected by
    ''' CBool, CDbl, CInt or a GraphicsUtil parser also throws. Either way the single Catch logs the
    ''' exception and returns False, and the assignments made before that point stay in place.
    ''' </summary>
    Private Function ReadFromXml(ByVal e_serialzeObject As System.Xml.XmlDocument) As Boolean
        Try
'ファイル
            Me.LayerSetFile = e_serialzeObject.SelectSingleNode("root/layersetfile").InnerText
'コントロール
            Me.MouseRestore = CBool(e_serialzeObject.SelectSingleNode("root/control/mouserestore").InnerText)
            ' CBool accepts the "True" or "False" text that BuildXml produces through the implicit
            ' Boolean-to-String conversion. It also accepts numeric text, so "0" reads as False.
            Me.KeepLastLayer = CBool(e_serialzeObject.SelectSingleNode("root/control/keeplastlayer").InnerText)
            ' Enum values come back through CInt with no range check, so any integer is accepted.
            ' For example, -1 gives InvertMode.Inverted, while 5 gives an InvertMode value that
            ' matches no member.
            Me.MouseInvertX = CInt(e_serialzeObject.SelectSingleNode("root/control/mouseinvertx").InnerText)
            Me.MouseInvertY = CInt(e_serialzeObject.SelectSingleNode("root/control/mouseinverty").InnerText)
            Me.MouseInvertWheel = CInt(e_serialzeObject.SelectSingleNode("root/control/mouseinvertwheel").InnerText)
            ' Doubles are read with CDbl here and written through the implicit Double-to-String
            ' conversion in BuildXml. Both use the current culture, so a file written where the
            ' decimal separator is a comma reads back correctly only under a culture with the same
            ' separator.
            Me.MouseMoveRateX = CDbl(e_serialzeObject.SelectSingleNode("root/control/mousemoveratex").InnerText)
            Me.MouseMoveRateY = CDbl(e_serialzeObject.SelectSingleNode("root/control/mousemoveratey").InnerText)
            Me.MouseWheelZoomRate = CDbl(e_serialzeObject.SelectSingleNode("root/control/mousewheelzoomrate").InnerText)
            Me.ExtendFolderLayer = CBool(e_serialzeObject.SelectSingleNode("root/control/extendfolderlayer").InnerText)
            Me.ExtendFolderFileDeployOrder = CInt(e_serialzeObject.SelectSingleNode("root/control/extendfolderfiledeployorder").InnerText)
            ' ParseColor is the counterpart of SerializeColor in BuildXml. Any change to the
            ' colour text format has to be made on both sides, or saved files stop loading.
            Me.ExtendFolderSymbolColor = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/control/extendfoldersymbolcolor").InnerText)
            ' MouseButtons is a flags enum. BuildXml writes it as its numeric value through the
            ' implicit conversion, and CInt reads that number back here. Text holding a member
            ' name instead of a number would make CInt throw.
            Me.LauncherTriggerFileExecute = CInt(e_serialzeObject.SelectSingleNode("root/control/launchertriggerfileexecute").InnerText)
            Me.LauncherTriggerFileExplorer = CInt(e_serialzeObject.SelectSingleNode("root/control/launchertriggerfileexplorer").InnerText)
            Me.LauncherTriggerFolderExtend = CInt(e_serialzeObject.SelectSingleNode("root/control/launchertriggerfolderextend").InnerText)
            Me.LauncherTriggerFolderExplorer = CInt(e_serialzeObject.SelectSingleNode("root/control/launchertriggerfolderexplorer").InnerText)
            Me.LauncherTriggerContextMenu = CInt(e_serialzeObject.SelectSingleNode("root/control/launchertriggercontextmenu").InnerText)
            Me.LauncherTriggerBackward = CInt(e_serialzeObject.SelectSingleNode("root/control/launchertriggerbackward").InnerText)
            Me.AnimationEffectSpeedRate = CDbl(e_serialzeObject.SelectSingleNode("root/control/animationeffectspeedrate").InnerText)
            Me.LauncherTriggerBlankVanish = CInt(e_serialzeObject.SelectSingleNode("root/control/launchertriggerblankvanish").InnerText)
            Me.LauncherTriggerBlankBackward = CInt(e_serialzeObject.SelectSingleNode("root/control/launchertriggerblankbackward").InnerText)
'描画
            '-----背景
            Me.BackgroundSizeWidth = CDbl(e_serialzeObject.SelectSingleNode("root/background/sizewidth").InnerText)
            Me.BackgroundSizeHeight = CDbl(e_serialzeObject.SelectSingleNode("root/background/sizeheight").InnerText)
            Me.BackgroundOpacity = CDbl(e_serialzeObject.SelectSingleNode("root/background/opacity").InnerText)
            Me.UseScreenshot = CBool(e_serialzeObject.SelectSingleNode("root/background/usescreenshot").InnerText)
            Me.PictureFileName = e_serialzeObject.SelectSingleNode("root/background/picturefilename").InnerText
            Me.BackgroundColor = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/background/backcolor").InnerText)
            '-----レイヤー
            Me.LayerSpanZ = CDbl(e_serialzeObject.SelectSingleNode("root/layer/spanz").InnerText)
            ' The element name iconmergin is spelled the same way in BuildXml, and existing files
            ' carry that spelling. Renaming it makes older files fail this lookup and fall back
            ' entirely to defaults.
            Me.IconMargin = CInt(e_serialzeObject.SelectSingleNode("root/layer/iconmergin").InnerText)
            Me.InitialZ = CDbl(e_serialzeObject.SelectSingleNode("root/layer/initialz").InnerText)
            Me.PerspectivePower = CDbl(e_serialzeObject.SelectSingleNode("root/layer/perspectivepower").InnerText)
            Me.PerspectiveXRatio = CDbl(e_serialzeObject.SelectSingleNode("root/layer/perspectivexratio").InnerText)
            Me.PerspectiveYRatio = CDbl(e_serialzeObject.SelectSingleNode("root/layer/perspectiveyratio").InnerText)
            Me.FogDensity = CDbl(e_serialzeObject.SelectSingleNode("root/layer/fogdensity").InnerText)
            Me.RenderingDepth = CInt(e_serialzeObject.SelectSingleNode("root/layer/renderingdepth").InnerText)
            Me.SelectColor1 = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/layer/selectcolor1").InnerText)
            Me.SelectColor2 = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/layer/selectcolor2").InnerText)
            Me.IconSize = CInt(e_serialzeObject.SelectSingleNode("root/layer/iconsize").InnerText)
            Me.BitmapThumbnailMaxSize = CInt(e_serialzeObject.SelectSingleNode("root/layer/bitmapthumbnailmaxsize").InnerText)
            '-----グリッド
            Me.GridVisible = CBool(e_serialzeObject.SelectSingleNode("root/grid/visible").InnerText)
            Me.GridColor = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/grid/color").InnerText)
            '-----キャプション
            Me.CaptionFont = GraphicsUtil.ParseFont(e_serialzeObject.SelectSingleNode("root/caption/font").InnerText)
            Me.CaptionBackColor = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/caption/backcolor").InnerText)
            Me.CaptionForeColor = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/caption/forecolor").InnerText)
            Me.CaptionOffsetY = CInt(e_serialzeObject.SelectSingleNode("root/caption/offsety").InnerText)
            Me.CaptionDefaultType = CInt(e_serialzeObject.SelectSingleNode("root/caption/defaulttype").InnerText)
            '-----テキストチップ
            Me.TextChipDefaultFont = GraphicsUtil.ParseFont(e_serialzeObject.SelectSingleNode("root/textchip/defaultfont").InnerText)
            Me.TextChipDefaultForeColor = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/textchip/defaultforecolor").InnerText)
            Me.TextChipDefaultBackColor = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/textchip/defaultbackcolor").InnerText)
            Me.TextChipDefaultCreate = CBool(e_serialzeObject.SelectSingleNode("root/textchip/defaultcreate").InnerText)
            Me.TextChipDefaultCreateDirection = CInt(e_serialzeObject.SelectSingleNode("root/textchip/defaultcreatedirection").InnerText)
            Me.TextChipDefaultCreateTextType = CInt(e_serialzeObject.SelectSingleNode("root/textchip/defaultcreatetexttype").InnerText)
            ' The size element is looked up twice and split by field index, 0 for width and 1 for
            ' height, mirroring the JoinFields call in BuildXml. With the default the fields are
            ' "2" and "1", which gives New Size(2, 1). A field that is not an integer makes CInt
            ' throw and fails the whole load.
            Me.TextChipDefaultCreateSize = New Size(CInt(GraphicsUtil.SplitField(e_serialzeObject.SelectSingleNode("root/textchip/defaultcreatesize").InnerText, 0)), CInt(GraphicsUtil.SplitField(e_serialzeObject.SelectSingleNode("root/textchip/defaultcreatesize").InnerText, 1)))
            Me.TextChipDefaultCreateAlign = CInt(e_serialzeObject.SelectSingleNode("root/textchip/defaultcreatealign").InnerText)
            '-----ゲートチップ
            Me.GateChipDefaultColor = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/gatechip/defaultcolor").InnerText)
            Me.GateChipDefaultFigure = CInt(e_serialzeObject.SelectSingleNode("root/gatechip/defaultfigure").InnerText)
            '-----タイトル
            Me.TitleVisible = CBool(e_serialzeObject.SelectSingleNode("root/title/visible").InnerText)
            Me.TitleFont = GraphicsUtil.ParseFont(e_serialzeObject.SelectSingleNode("root/title/font").InnerText)
            Me.TitleForeColor = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/title/forecolor").InnerText)
            Me.TitleDirection = CInt(e_serialzeObject.SelectSingleNode("root/title/direction").InnerText)
            '-----ガイダンス
            Me.TenkeyOddColor = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/tenkey/oddcolor").InnerText)
            Me.TenkeyEvenColor = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/tenkey/evencolor").InnerText)
            Me.TenkeyGuidanceType = CInt(e_serialzeObject.SelectSingleNode("root/tenkey/guidancetype").InnerText)
            Me.TenkeyFont = GraphicsUtil.ParseFont(e_serialzeObject.SelectSingleNode("root/tenkey/font").InnerText)
            '-----中心点ガイド
            Me.CenterGuideVisible = CBool(e_serialzeObject.SelectSingleNode("root/centerguide/visible").InnerText)
            Me.CenterGuideColor = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/centerguide/color").InnerText)
            '-----レーダー
            Me.RadarVisible = CBool(e_serialzeObject.SelectSingleNode("root/radar/visible").InnerText)
            Me.RadarBlipColor = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/radar/blipcolor").InnerText)
            Me.RadarBackColor = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/radar/backcolor").InnerText)
            Me.RadarVisibleAreaColor = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/radar/visibleareacolor").InnerText)
            Me.RadarPosition = CInt(e_serialzeObject.SelectSingleNode("root/radar/position").InnerText)
            Me.RadarWidth = CInt(e_serialzeObject.SelectSingleNode("root/radar/width").InnerText)
            '-----座標ガイド
            Me.GuidanceVisible = CBool(e_serialzeObject.SelectSingleNode("root/guidance/visible").InnerText)
            Me.GuidanceFont = GraphicsUtil.ParseFont(e_serialzeObject.SelectSingleNode("root/guidance/font").InnerText)
            Me.GuidanceDirection = CInt(e_serialzeObject.SelectSingleNode("root/guidance/direction").InnerText)
            Me.GuidanceForeColor = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/guidance/forecolor").InnerText)
            Me.GuidanceBackColor = GraphicsUtil.ParseColor(e_serialzeObject.SelectSingleNode("root/guidance/backcolor").InnerText)
'Other
            Me.DebugStatus = CInt(e_serialzeObject.SelectSingleNode("root/Other/debugstatus").InnerText)

        Catch ex As Exception
            ' The full exception text goes to ErrorLogger. The message the user sees is shown by
            ' LoadFromFile after this method returns False.
            ErrorLogger.LogError(ex.ToString())
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Builds a fresh document containing a UTF-8 declaration, a root element, the layer-set file
    ''' name directly under the root, and one group element per area with one child per property.
    ''' The group and child names are the path segments ReadFromXml queries. A property added here
    ''' needs a matching read there, and the reverse.
    ''' </summary>
    Private Function BuildXml() As Xml.XmlDocument

        Dim l_Xmldoc As New Xml.XmlDocument
        Dim l_root As Xml.XmlNode
        ' Holds the current group element. It is reassigned for each group so that the
        ' AppendElement calls that follow nest under it.
        Dim l_Element As Xml.XmlElement 'control以下の特定の子を設定する。


        ''xmlの定義
        l_Xmldoc.AppendChild(l_Xmldoc.CreateXmlDeclaration("1.0", "utf-8", "no"))

        ' The element name root is the first segment of every path in ReadFromXml, so it cannot
        ' change on one side only.
        l_root = l_Xmldoc.CreateElement("root")
        l_Xmldoc.AppendChild(l_root)
'ファイル
        AppendElement(l_Xmldoc, l_root, "layersetfile", Me.LayerSetFile)
'コントロール
        l_Element = AppendElement(l_Xmldoc, l_root, "control", "")
        ' Booleans, numbers and enums are passed to AppendElement's String parameter and converted
        ' implicitly. Booleans become "True" or "False", enums become their numeric value, and
        ' doubles use the current culture's number format.
        AppendElement(l_Xmldoc, l_Element, "mouserestore", Me.MouseRestore)
        AppendElement(l_Xmldoc, l_Element, "keeplastlayer", Me.KeepLastLayer)
        AppendElement(l_Xmldoc, l_Element, "mouseinvertx", Me.MouseInvertX)
        AppendElement(l_Xmldoc, l_Element, "mouseinverty", Me.MouseInvertY)
        AppendElement(l_Xmldoc, l_Element, "mouseinvertwheel", Me.MouseInvertWheel)
        AppendElement(l_Xmldoc, l_Element, "mousemoveratex", Me.MouseMoveRateX)
        AppendElement(l_Xmldoc, l_Element, "mousemoveratey", Me.MouseMoveRateY)
        AppendElement(l_Xmldoc, l_Element, "mousewheelzoomrate", Me.MouseWheelZoomRate)
        AppendElement(l_Xmldoc, l_Element, "extendfolderlayer", Me.ExtendFolderLayer)
        AppendElement(l_Xmldoc, l_Element, "extendfolderfiledeployorder", Me.ExtendFolderFileDeployOrder)
        ' Colours go through SerializeColor so that ReadFromXml can rebuild them with ParseColor.
        AppendElement(l_Xmldoc, l_Element, "extendfoldersymbolcolor", GraphicsUtil.SerializeColor(Me.ExtendFolderSymbolColor))
        AppendElement(l_Xmldoc, l_Element, "launchertriggerfileexecute", Me.LauncherTriggerFileExecute)
        AppendElement(l_Xmldoc, l_Element, "launchertriggerfileexplorer", Me.LauncherTriggerFileExplorer)
        AppendElement(l_Xmldoc, l_Element, "launchertriggerfolderextend", Me.LauncherTriggerFolderExtend)
        AppendElement(l_Xmldoc, l_Element, "launchertriggerfolderexplorer", Me.LauncherTriggerFolderExplorer)
        AppendElement(l_Xmldoc, l_Element, "launchertriggercontextmenu", Me.LauncherTriggerContextMenu)
        AppendElement(l_Xmldoc, l_Element, "launchertriggerbackward", Me.LauncherTriggerBackward)
        AppendElement(l_Xmldoc, l_Element, "animationeffectspeedrate", Me.AnimationEffectSpeedRate)
        AppendElement(l_Xmldoc, l_Element, "launchertriggerblankvanish", Me.LauncherTriggerBlankVanish)
        AppendElement(l_Xmldoc, l_Element, "launchertriggerblankbackward", Me.LauncherTriggerBlankBackward)
'背景
        '-----背景
        l_Element = AppendElement(l_Xmldoc, l_root, "background", "")
        AppendElement(l_Xmldoc, l_Element, "sizewidth", Me.BackgroundSizeWidth)
        AppendElement(l_Xmldoc, l_Element, "sizeheight", Me.BackgroundSizeHeight)
        AppendElement(l_Xmldoc, l_Element, "opacity", Me.BackgroundOpacity)
        ' Here backcolor is written before usescreenshot, but ReadFromXml reads it after. Order
        ' within a group does not matter, because each element is looked up by its path.
        AppendElement(l_Xmldoc, l_Element, "backcolor", GraphicsUtil.SerializeColor(Me.BackgroundColor))
        AppendElement(l_Xmldoc, l_Element, "usescreenshot", Me.UseScreenshot)
        AppendElement(l_Xmldoc, l_Element, "picturefilename", Me.PictureFileName)
        '-----レイヤー
        l_Element = AppendElement(l_Xmldoc, l_root, "layer", "")
        AppendElement(l_Xmldoc, l_Element, "spanz", Me.LayerSpanZ)
        AppendElement(l_Xmldoc, l_Element, "iconmergin", Me.IconMargin)
        AppendElement(l_Xmldoc, l_Element, "initialz", Me.InitialZ)
        AppendElement(l_Xmldoc, l_Element, "perspectivepower", Me.PerspectivePower)
        AppendElement(l_Xmldoc, l_Element, "perspectivexratio", Me.PerspectiveXRatio)
        AppendElement(l_Xmldoc, l_Element, "perspectiveyratio", Me.PerspectiveYRatio)
        AppendElement(l_Xmldoc, l_Element, "fogdensity", Me.FogDensity)
        AppendElement(l_Xmldoc, l_Element, "renderingdepth", Me.RenderingDepth)
        AppendElement(l_Xmldoc, l_Element, "selectcolor1", GraphicsUtil.SerializeColor(Me.SelectColor1))
        AppendElement(l_Xmldoc, l_Element, "selectcolor2", GraphicsUtil.SerializeColor(Me.SelectColor2))
        AppendElement(l_Xmldoc, l_Element, "iconsize", Me.IconSize)
        AppendElement(l_Xmldoc, l_Element, "bitmapthumbnailmaxsize", Me.BitmapThumbnailMaxSize)

        '-----グリッド
        l_Element = AppendElement(l_Xmldoc, l_root, "grid", "")
        AppendElement(l_Xmldoc, l_Element, "visible", Me.GridVisible)
        AppendElement(l_Xmldoc, l_Element, "color", GraphicsUtil.SerializeColor(Me.GridColor))
        '-----キャプション
        l_Element = AppendElement(l_Xmldoc, l_root, "caption", "")
        ' Fonts are stored as the text SerializeFont produces, and ReadFromXml rebuilds them with
        ' ParseFont.
        AppendElement(l_Xmldoc, l_Element, "font", GraphicsUtil.SerializeFont(Me.CaptionFont))
        AppendElement(l_Xmldoc, l_Element, "backcolor", GraphicsUtil.SerializeColor(Me.CaptionBackColor))
        AppendElement(l_Xmldoc, l_Element, "forecolor", GraphicsUtil.SerializeColor(Me.CaptionForeColor))
        AppendElement(l_Xmldoc, l_Element, "offsety", Me.CaptionOffsetY)
        AppendElement(l_Xmldoc, l_Element, "defaulttype", Me.CaptionDefaultType)
        '-----テキストチップ
        l_Element = AppendElement(l_Xmldoc, l_root, "textchip", "")
        AppendElement(l_Xmldoc, l_Element, "defaultfont", GraphicsUtil.SerializeFont(Me.TextChipDefaultFont))
        AppendElement(l_Xmldoc, l_Element, "defaultforecolor", GraphicsUtil.SerializeColor(Me.TextChipDefaultForeColor))
        AppendElement(l_Xmldoc, l_Element, "defaultbackcolor", GraphicsUtil.SerializeColor(Me.TextChipDefaultBackColor))
        AppendElement(l_Xmldoc, l_Element, "defaultcreate", Me.TextChipDefaultCreate)
        AppendElement(l_Xmldoc, l_Element, "defaultcreatedirection", Me.TextChipDefaultCreateDirection)
        AppendElement(l_Xmldoc, l_Element, "defaultcreatetexttype", Me.TextChipDefaultCreateTextType)
        ' Width and height are converted to strings inside the array initialiser and then joined
        ' into one field. With the default Size(2, 1) the fields are "2" and "1", which
        ' ReadFromXml splits back by index.
        AppendElement(l_Xmldoc, l_Element, "defaultcreatesize", GraphicsUtil.JoinFields(New String() {Me.TextChipDefaultCreateSize.Width, Me.TextChipDefaultCreateSize.Height}))
        AppendElement(l_Xmldoc, l_Element, "defaultcreatealign", Me.TextChipDefaultCreateAlign)
        '-----ゲートチップ
        l_Element = AppendElement(l_Xmldoc, l_root, "gatechip", "")
        AppendElement(l_Xmldoc, l_Element, "defaultcolor", GraphicsUtil.SerializeColor(Me.GateChipDefaultColor))
        AppendElement(l_Xmldoc, l_Element, "defaultfigure", Me.GateChipDefaultFigure)
        '-----タイトル
        l_Element = AppendElement(l_Xmldoc, l_root, "title", "")
        AppendElement(l_Xmldoc, l_Element, "visible", Me.TitleVisible)
        AppendElement(l_Xmldoc, l_Element, "font", GraphicsUtil.SerializeFont(Me.TitleFont))
        AppendElement(l_Xmldoc, l_Element, "forecolor", GraphicsUtil.SerializeColor(Me.TitleForeColor))
        AppendElement(l_Xmldoc, l_Element, "direction", Me.TitleDirection)
        '-----ガイダンス
        l_Element = AppendElement(l_Xmldoc, l_root, "tenkey", "")
        AppendElement(l_Xmldoc, l_Element, "oddcolor", GraphicsUtil.SerializeColor(Me.TenkeyOddColor))
        AppendElement(l_Xmldoc, l_Element, "evencolor", GraphicsUtil.SerializeColor(Me.TenkeyEvenColor))
        AppendElement(l_Xmldoc, l_Element, "guidancetype", Me.TenkeyGuidanceType)
        AppendElement(l_Xmldoc, l_Element, "font", GraphicsUtil.SerializeFont(Me.TenkeyFont))
        '-----中心点ガイド
        l_Element = AppendElement(l_Xmldoc, l_root, "centerguide", "")
        AppendElement(l_Xmldoc, l_Element, "visible", Me.CenterGuideVisible)
        AppendElement(l_Xmldoc, l_Element, "color", GraphicsUtil.SerializeColor(Me.CenterGuideColor))
        '-----レーダー
        l_Element = AppendElement(l_Xmldoc, l_root, "radar", "")
        AppendElement(l_Xmldoc, l_Element, "visible", Me.RadarVisible)
        AppendElement(l_Xmldoc, l_Element, "blipcolor", GraphicsUtil.SerializeColor(Me.RadarBlipColor))
        AppendElement(l_Xmldoc, l_Element, "backcolor", GraphicsUtil.SerializeColor(Me.RadarBackColor))
        AppendElement(l_Xmldoc, l_Element, "visibleareacolor", GraphicsUtil.SerializeColor(Me.RadarVisibleAreaColor))
        AppendElement(l_Xmldoc, l_Element, "position", Me.RadarPosition)
        AppendElement(l_Xmldoc, l_Element, "width", Me.RadarWidth)
        '-----座標ガイド
        l_Element = AppendElement(l_Xmldoc, l_root, "guidance", "")
        AppendElement(l_Xmldoc, l_Element, "visible", Me.GuidanceVisible)
        AppendElement(l_Xmldoc, l_Element, "font", GraphicsUtil.SerializeFont(Me.GuidanceFont))
        AppendElement(l_Xmldoc, l_Element, "direction", Me.GuidanceDirection)
        AppendElement(l_Xmldoc, l_Element, "forecolor", GraphicsUtil.SerializeColor(Me.GuidanceForeColor))
        AppendElement(l_Xmldoc, l_Element, "backcolor", GraphicsUtil.SerializeColor(Me.GuidanceBackColor))
'Other
        l_Element = AppendElement(l_Xmldoc, l_root, "Other", "")
        ' DebugStatus is stored as its numeric level, 0 to 4 for the defined members. The group
        ' name Other is capitalised to match root/Other/debugstatus in ReadFromXml, and XPath
        ' names are case-sensitive.
        AppendElement(l_Xmldoc, l_Element, "debugstatus", Me.DebugStatus)

        Return l_Xmldoc
    End Function
    ''' <summary>
    ''' Creates an element named e_node in e_Xmldoc, sets its text to e_value and appends it under
    ''' e_root. It returns the element so that group elements can receive children. e_root must
    ''' belong to e_Xmldoc, because AppendChild throws for a node created by a different document.
    ''' </summary>
    Private Function AppendElement(ByVal e_Xmldoc As System.Xml.XmlDocument, ByVal e_root As System.Xml.XmlNode, ByVal e_node As String, ByVal e_value As String) As System.Xml.XmlElement

        Dim l_Element As System.Xml.XmlElement = e_Xmldoc.CreateElement(e_node)

        ' Setting InnerText stores the value as text, so characters such as & or < in a path are
        ' escaped on save and restored on load.
        l_Element.InnerText = e_value
        e_root.AppendChild(l_Element)

        Return l_Element
    End Function
#End Region
#End Region
#End Region
#Region "コピー"
    ''' <summary>
    ''' MemberwiseClone makes a shallow copy. Value settings are duplicated, but the Font and Bitmap
    ''' objects, ThumbnailCache and LinkExtensions are shared with the original, so disposing either
    ''' instance disposes objects the other still references. The settings file is not read again.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone()
    End Function
    ''' <summary>
    ''' Copies the eight text-chip and the two gate-chip defaults from e_Setting.
    ''' TextChipDefaultFont ends up sharing e_Setting's Font object rather than a copy of it.
    ''' Together with CopyFrom this covers every setting BuildXml saves except LayerSetFile and
    ''' DebugStatus. e_Setting must not be Nothing.
    ''' </summary>
    Public Sub CopyChipsFrom(ByVal e_Setting As AppSettings)
        Dim setting As AppSettings = e_Setting
        Me.TextChipDefaultFont = setting.TextChipDefaultFont
        Me.TextChipDefaultForeColor = setting.TextChipDefaultForeColor
        Me.TextChipDefaultBackColor = setting.TextChipDefaultBackColor
        Me.TextChipDefaultCreate = setting.TextChipDefaultCreate
        Me.TextChipDefaultCreateDirection = setting.TextChipDefaultCreateDirection
        Me.TextChipDefaultCreateTextType = setting.TextChipDefaultCreateTextType
        Me.TextChipDefaultCreateSize = setting.TextChipDefaultCreateSize
        Me.TextChipDefaultCreateAlign = setting.TextChipDefaultCreateAlign
        Me.GateChipDefaultColor = setting.GateChipDefaultColor
        Me.GateChipDefaultFigure = setting.GateChipDefaultFigure
        setting = Nothing
    End Sub
    ''' <summary>
    ''' Copies the general settings, including MouseWheelZoomLimit and ReloadOnOpen, which are never
    ''' saved. It does not copy the chip defaults, LayerSetFile, DebugStatus, ShowTutorial, the
    ''' icons, ThumbnailCache or LinkExtensions. The four font properties are assigned by reference,
    ''' so both instances then use the same Font objects, and disposing either one disposes fonts
    ''' the other is still using.
    ''' </summary>
    Public Sub CopyFrom(ByVal e_Setting As AppSettings)
        Dim setting As AppSettings = e_Setting
        Me.MouseRestore = setting.MouseRestore
        Me.KeepLastLayer = setting.KeepLastLayer
        Me.MouseInvertX = setting.MouseInvertX
        Me.MouseInvertY = setting.MouseInvertY
        Me.MouseInvertWheel = setting.MouseInvertWheel
        Me.MouseMoveRateX = setting.MouseMoveRateX
        Me.MouseMoveRateY = setting.MouseMoveRateY
        Me.MouseWheelZoomRate = setting.MouseWheelZoomRate
        Me.MouseWheelZoomLimit = setting.MouseWheelZoomLimit
        Me.ExtendFolderLayer = setting.ExtendFolderLayer
        Me.ExtendFolderFileDeployOrder = setting.ExtendFolderFileDeployOrder
        Me.ExtendFolderSymbolColor = setting.ExtendFolderSymbolColor
        Me.LauncherTriggerFileExecute = setting.LauncherTriggerFileExecute
        Me.LauncherTriggerFileExplorer = setting.LauncherTriggerFileExplorer
        Me.LauncherTriggerFolderExtend = setting.LauncherTriggerFolderExtend
        Me.LauncherTriggerFolderExplorer = setting.LauncherTriggerFolderExplorer
        Me.LauncherTriggerContextMenu = setting.LauncherTriggerContextMenu
        Me.LauncherTriggerBackward = setting.LauncherTriggerBackward
        Me.AnimationEffectSpeedRate = setting.AnimationEffectSpeedRate
        Me.LauncherTriggerBlankVanish = setting.LauncherTriggerBlankVanish
        Me.LauncherTriggerBlankBackward = setting.LauncherTriggerBlankBackward
        Me.BackgroundSizeWidth = setting.BackgroundSizeWidth
        Me.BackgroundSizeHeight = setting.BackgroundSizeHeight
        Me.BackgroundOpacity = setting.BackgroundOpacity
        Me.BackgroundColor = setting.BackgroundColor
        Me.UseScreenshot = setting.UseScreenshot
        Me.PictureFileName = setting.PictureFileName
        Me.ReloadOnOpen = setting.ReloadOnOpen
        Me.LayerSpanZ = setting.LayerSpanZ
        Me.IconMargin = setting.IconMargin
        Me.InitialZ = setting.InitialZ
        Me.PerspectivePower = setting.PerspectivePower
        Me.PerspectiveXRatio = setting.PerspectiveXRatio
        Me.PerspectiveYRatio = setting.PerspectiveYRatio
        Me.FogDensity = setting.FogDensity
        Me.RenderingDepth = setting.RenderingDepth
        Me.SelectColor1 = setting.SelectColor1
        Me.SelectColor2 = setting.SelectColor2
        Me.IconSize = setting.IconSize
        Me.BitmapThumbnailMaxSize = setting.BitmapThumbnailMaxSize
        Me.GridVisible = setting.GridVisible
        Me.GridColor = setting.GridColor
        Me.CaptionFont = setting.CaptionFont
        Me.CaptionBackColor = setting.CaptionBackColor
        Me.CaptionForeColor = setting.CaptionForeColor
        Me.CaptionOffsetY = setting.CaptionOffsetY
        Me.CaptionDefaultType = setting.CaptionDefaultType
        Me.TitleVisible = setting.TitleVisible
        Me.TitleFont = setting.TitleFont
        Me.TitleForeColor = setting.TitleForeColor
        Me.TitleDirection = setting.TitleDirection
        Me.TenkeyOddColor = setting.TenkeyOddColor
        Me.TenkeyEvenColor = setting.TenkeyEvenColor
        Me.TenkeyGuidanceType = setting.TenkeyGuidanceType
        Me.TenkeyFont = setting.TenkeyFont
        Me.CenterGuideVisible = setting.CenterGuideVisible
        Me.CenterGuideColor = setting.CenterGuideColor
        Me.RadarVisible = setting.RadarVisible
        Me.RadarBlipColor = setting.RadarBlipColor
        Me.RadarBackColor = setting.RadarBackColor
        Me.RadarVisibleAreaColor = setting.RadarVisibleAreaColor
        Me.RadarPosition = setting.RadarPosition
        Me.RadarWidth = setting.RadarWidth
        Me.GuidanceVisible = setting.GuidanceVisible
        Me.GuidanceFont = setting.GuidanceFont
        Me.GuidanceDirection = setting.GuidanceDirection
        Me.GuidanceForeColor = setting.GuidanceForeColor
        Me.GuidanceBackColor = setting.GuidanceBackColor
        setting = Nothing
    End Sub

#End Region
#Region "設定"
    ''' <summary>
    ''' Stored under Other/debugstatus by its numeric value, 0 to 4 for the defined members. It is
    ''' read back with CInt, which accepts any integer.
    ''' </summary>
    Public Enum DebugLevel
        None = 0
        z = 1
        fps = 2
        zFps = 3
        zFpsXY = 4
    End Enum
#Region "コントロール"
#Region "かく自然変換"
    ''' <summary>
    ''' 自然変換度合を示す値。
    ''' -1反転 1:そのまま
    ''' </summary>
    Public Enum InvertMode
        Inverted = -1
        Normal = 1
    End Enum
    ''' <summary>
    ''' カーソルの左右変換度合を示す値を取得または設定します。
    ''' -1反転 1:そのまま
    ''' </summary>
    ''' <value>カーソルの左右変換度合を示す -1,1</value>
    ''' <returns>カーソルの左右変換度合を示す -1,1</returns>
    Public Property MouseInvertX() As InvertMode
        Get
            Return m_MouseInvertX
        End Get
        Set(ByVal Value As InvertMode)
            m_MouseInvertX = Value
        End Set
    End Property
    Private m_MouseInvertX As InvertMode
    ''' <summary>
    ''' カーソルの上下変換度合を示す値を取得または設定します。
    ''' -1反転 1:そのまま
    ''' </summary>
    ''' <value>カーソルの上下変換度合を示す -1,1</value>
    ''' <returns>カーソルの上下変換度合を示す -1,1</returns>
    Public Property MouseInvertY() As InvertMode
        Get
            Return m_MouseInvertY
        End Get
        Set(ByVal Value As InvertMode)
            m_MouseInvertY = Value
        End Set
    End Property
    Private m_MouseInvertY As InvertMode
    ''' <summary>
    ''' カーソルのホイールの上下変換度合を示す値を取得または設定します。
    ''' -1反転 1:そのまま
    ''' </summary>
    ''' <value>カーソルのホイールの上下変換度合を示す -1,1</value>
    ''' <returns>カーソルのホイールの上下変換度合を示す -1,1</returns>
    Public Property MouseInvertWheel() As InvertMode
        Get
            Return m_MouseInvertWheel
        End Get
        Set(ByVal Value As InvertMode)
            m_MouseInvertWheel = Value
        End Set
    End Property
    Private m_MouseInvertWheel As InvertMode
#End Region
#Region "カーソルの上下左右移動の比率を取得または設定します。"
    Public Property MouseMoveRateX() As Double
        Get
            Return m_MouseMoveRateX
        End Get
        Set(ByVal Value As Double)
            m_MouseMoveRateX = Value
        End Set
    End Property
    Private m_MouseMoveRateX As Double
    ''' <summary>カーソルの上下左右移動の比率を取得または設定します。</summary>
    ''' <value>カーソルの上下移動の比率</value>
    ''' <returns>カーソルの上下移動の比率</returns>
    ''' <remarks>1を基にした倍率</remarks>
    Public Property MouseMoveRateY() As Double
        Get
            Return m_MouseMoveRateY
        End Get
        Set(ByVal Value As Double)
            m_MouseMoveRateY = Value
        End Set
    End Property
    Private m_MouseMoveRateY As Double
    ''' <summary>
    ''' カーソルのホイール移動の比率を取得または設定します。
    ''' </summary>
    ''' <value>カーソルのホイールの比率</value>
    ''' <returns>カーソルのホイールの比率</returns>
    ''' <remarks>1を基にした倍率</remarks>
    Public Property MouseWheelZoomRate() As Double
        Get
            Return m_MouseWheelZoomRate
        End Get
        Set(ByVal Value As Double)
            m_MouseWheelZoomRate = Value
        End Set
    End Property
    Private m_MouseWheelZoomRate As Double
    ''' <summary>
    ''' Has no default in ApplyGeneralDefaults and no element in the file. It therefore stays 0
    ''' after construction unless a caller sets it or CopyFrom copies it from another instance.
    ''' </summary>
    Public Property MouseWheelZoomLimit() As Double
        Get
            Return m_MouseWheelZoomLimit
        End Get
        Set(ByVal Value As Double)
            m_MouseWheelZoomLimit = Value
        End Set
    End Property
    Private m_MouseWheelZoomLimit As Double
#End Region
#Region "フォルダレイヤー展開"
    ''' <summary>
    ''' フォルダレイヤー展開を使用するかを示す値を取得または設定します。
    ''' </summary>
    ''' <value>フォルダレイヤー展開を使用するかを示す True,False</value>
    ''' <returns>フォルダレイヤー展開を使用するかを示す True,False</returns>
    ''' <remarks></remarks>
    Public Property ExtendFolderLayer() As Boolean
        Get
            Return m_ExtendFolderLayer
        End Get
        Set(ByVal Value As Boolean)
            m_ExtendFolderLayer = Value
        End Set
    End Property
    Private m_ExtendFolderLayer As Boolean
    ''' <summary>
    ''' フォルダレイヤー展開時のファイル配置順番を示す値。
    ''' </summary>
    Public Enum DeployOrder
        左右優先 = 0
        上下優先 = 1
    End Enum
    Public Property ExtendFolderFileDeployOrder() As DeployOrder
        Get
            Return m_ExtendFolderFileDeployOrder
        End Get
        Set(ByVal Value As DeployOrder)
            m_ExtendFolderFileDeployOrder = Value
        End Set
    End Property
    Private m_ExtendFolderFileDeployOrder As DeployOrder

    Public Property ExtendFolderSymbolColor() As System.Drawing.Color
        Get
            Return m_ExtendFolderSymbolColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_ExtendFolderSymbolColor = Value
        End Set
    End Property
    Private m_ExtendFolderSymbolColor As System.Drawing.Color
#End Region
#Region "ランチャートリガーについて"
    ''' <summary>
    ''' Each launcher trigger holds a MouseButtons value that comes from ApplyGeneralDefaults or
    ''' from the file. Any flag combination or integer found in the file is accepted as is.
    ''' </summary>
    Public Property LauncherTriggerFileExecute() As System.Windows.Forms.MouseButtons
        Get
            Return m_LauncherTriggerFileExecute
        End Get
        Set(ByVal Value As System.Windows.Forms.MouseButtons)
            m_LauncherTriggerFileExecute = Value
        End Set
    End Property
    Private m_LauncherTriggerFileExecute As System.Windows.Forms.MouseButtons
    Public Property LauncherTriggerFileExplorer() As System.Windows.Forms.MouseButtons
        Get
            Return m_LauncherTriggerFileExplorer
        End Get
        Set(ByVal Value As System.Windows.Forms.MouseButtons)
            m_LauncherTriggerFileExplorer = Value
        End Set
    End Property
    Private m_LauncherTriggerFileExplorer As System.Windows.Forms.MouseButtons
    Public Property LauncherTriggerFolderExtend() As System.Windows.Forms.MouseButtons
        Get
            Return m_LauncherTriggerFolderExtend
        End Get
        Set(ByVal Value As System.Windows.Forms.MouseButtons)
            m_LauncherTriggerFolderExtend = Value
        End Set
    End Property
    Private m_LauncherTriggerFolderExtend As System.Windows.Forms.MouseButtons
    Public Property LauncherTriggerFolderExplorer() As System.Windows.Forms.MouseButtons
        Get
            Return m_LauncherTriggerFolderExplorer
        End Get
        Set(ByVal Value As System.Windows.Forms.MouseButtons)
            m_LauncherTriggerFolderExplorer = Value
        End Set
    End Property
    Private m_LauncherTriggerFolderExplorer As System.Windows.Forms.MouseButtons
    Public Property LauncherTriggerContextMenu() As System.Windows.Forms.MouseButtons
        Get
            Return m_LauncherTriggerContextMenu
        End Get
        Set(ByVal Value As System.Windows.Forms.MouseButtons)
            m_LauncherTriggerContextMenu = Value
        End Set
    End Property
    Private m_LauncherTriggerContextMenu As System.Windows.Forms.MouseButtons
    Public Property LauncherTriggerBackward() As System.Windows.Forms.MouseButtons
        Get
            Return m_LauncherTriggerBackward
        End Get
        Set(ByVal Value As System.Windows.Forms.MouseButtons)
            m_LauncherTriggerBackward = Value
        End Set
    End Property
    Private m_LauncherTriggerBackward As System.Windows.Forms.MouseButtons
#End Region
#Region "アニメーション"
    ''' <summary>
    ''' アニメーション効果の速度を取得または設定します。
    ''' </summary>
    ''' <value>1.0秒でどれほどの割合で何単位進むか</value>
    ''' <returns>1.0秒でどれほどの割合で何単位進むか</returns>
    ''' <remarks>0.1秒で何単位(強制50%～)</remarks>
    Public Property AnimationEffectSpeedRate() As Double
        Get
            Return m_AnimationEffectSpeedRate
        End Get
        Set(ByVal Value As Double)
            m_AnimationEffectSpeedRate = Value
        End Set
    End Property
    Private m_AnimationEffectSpeedRate As Double
    Public Property LauncherTriggerBlankVanish() As System.Windows.Forms.MouseButtons
        Get
            Return m_LauncherTriggerBlankVanish
        End Get
        Set(ByVal Value As System.Windows.Forms.MouseButtons)
            m_LauncherTriggerBlankVanish = Value
        End Set
    End Property
    Private m_LauncherTriggerBlankVanish As System.Windows.Forms.MouseButtons
    Public Property LauncherTriggerBlankBackward() As System.Windows.Forms.MouseButtons
        Get
            Return m_LauncherTriggerBlankBackward
        End Get
        Set(ByVal Value As System.Windows.Forms.MouseButtons)
            m_LauncherTriggerBlankBackward = Value
        End Set
    End Property
    Private m_LauncherTriggerBlankBackward As System.Windows.Forms.MouseButtons

    Public Property KeepLastLayer() As Boolean
        Get
            Return m_KeepLastLayer
        End Get
        Set(ByVal Value As Boolean)
            m_KeepLastLayer = Value
        End Set
    End Property
    Private m_KeepLastLayer As Boolean
#End Region
#End Region
#Region "画面"
    ''' <summary>
    ''' 背景の幅を示す値を取得または設定します。
    ''' </summary>
    ''' <value>背景の幅を表す Double 値</value>
    ''' <returns>背景の幅を表す Double 値</returns>
    ''' <remarks></remarks>
    Public Property BackgroundSizeWidth() As Double
        Get
            Return m_BackgroundSizeWidth
        End Get
        Set(ByVal Value As Double)
            m_BackgroundSizeWidth = Value
        End Set
    End Property
    Private m_BackgroundSizeWidth As Double
    ''' <summary>
    ''' 背景の高さを示す値を取得または設定します。
    ''' </summary>
    ''' <value>背景の高さを表す Double 値</value>
    ''' <returns>背景の高さを表す Double 値</returns>
    ''' <remarks></remarks>
    Public Property BackgroundSizeHeight() As Double
        Get
            Return m_BackgroundSizeHeight
        End Get
        Set(ByVal Value As Double)
            m_BackgroundSizeHeight = Value
        End Set
    End Property
    Private m_BackgroundSizeHeight As Double
    ''' <summary>
    ''' 背景自体の不透明度を示す値を取得または設定します。
    ''' </summary>
    ''' <value>背景の不透明度</value>
    ''' <returns>背景の不透明度</returns>
    ''' <remarks></remarks>
    Public Property BackgroundOpacity() As Double
        Get
            Return m_BackgroundOpacity
        End Get
        Set(ByVal Value As Double)
            m_BackgroundOpacity = Value
        End Set
    End Property
    Private m_BackgroundOpacity As Double
    Public Property BackgroundColor() As System.Drawing.Color
        Get
            Return m_BackgroundColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_BackgroundColor = Value
        End Set
    End Property
    Private m_BackgroundColor As System.Drawing.Color
    Public Property UseScreenshot() As Boolean
        Get
            Return m_UseScreenshot
        End Get
        Set(ByVal Value As Boolean)
            m_UseScreenshot = Value
        End Set
    End Property
    Private m_UseScreenshot As Boolean

    Public Property PictureFileName() As String
        Get
            Return m_PictureFileName
        End Get
        Set(ByVal Value As String)
            m_PictureFileName = Value
        End Set
    End Property
    Private m_PictureFileName As String
    ''' <summary>
    ''' Like MouseWheelZoomLimit, this value is never defaulted, loaded or saved. Only CopyFrom or a
    ''' direct assignment changes it from its initial False.
    ''' </summary>
    Public Property ReloadOnOpen() As Boolean
        Get
            Return m_ReloadOnOpen
        End Get
        Set(ByVal Value As Boolean)
            m_ReloadOnOpen = Value
        End Set
    End Property
    Private m_ReloadOnOpen As Boolean
    Public Property LayerSpanZ() As Double
        Get
            Return m_LayerSpanZ
        End Get
        Set(ByVal Value As Double)
            m_LayerSpanZ = Value
        End Set
    End Property
    Private m_LayerSpanZ As Double

#Region "レイヤー設定"
    Public Property IconMargin() As Integer
        Get
            Return m_IconMargin
        End Get
        Set(ByVal Value As Integer)
            m_IconMargin = Value
        End Set
    End Property
    Private m_IconMargin As Integer
    Public Property InitialZ() As Double
        Get
            Return m_InitialZ
        End Get
        Set(ByVal Value As Double)
            m_InitialZ = Value
        End Set
    End Property
    Private m_InitialZ As Double
    Public Property PerspectivePower() As Double
        Get
            Return m_PerspectivePower
        End Get
        Set(ByVal Value As Double)
            m_PerspectivePower = Value
        End Set
    End Property
    Private m_PerspectivePower As Double
    Public Property PerspectiveXRatio() As Double
        Get
            Return m_PerspectiveXRatio
        End Get
        Set(ByVal Value As Double)
            m_PerspectiveXRatio = Value
        End Set
    End Property
    Private m_PerspectiveXRatio As Double
    Public Property PerspectiveYRatio() As Double
        Get
            Return m_PerspectiveYRatio
        End Get
        Set(ByVal Value As Double)
            m_PerspectiveYRatio = Value
        End Set
    End Property
    Private m_PerspectiveYRatio As Double
    Public Property FogDensity() As Double
        Get
            Return m_FogDensity
        End Get
        Set(ByVal Value As Double)
            m_FogDensity = Value
        End Set
    End Property
    Private m_FogDensity As Double
    ''' <summary>
    ''' レイヤーの最大描画個数を取得または設定します。
    ''' </summary>
    ''' <value>描画個数</value>
    ''' <returns>描画個数</returns>
    ''' <remarks></remarks>
    Public Property RenderingDepth() As Integer
        Get
            Return m_RenderingDepth
        End Get
        Set(ByVal Value As Integer)
            m_RenderingDepth = Value
        End Set
    End Property
    Private m_RenderingDepth As Integer
    Public Property SelectColor1() As System.Drawing.Color
        Get
            Return m_SelectColor1
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_SelectColor1 = Value
        End Set
    End Property
    Private m_SelectColor1 As System.Drawing.Color
    Public Property SelectColor2() As System.Drawing.Color
        Get
            Return m_SelectColor2
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_SelectColor2 = Value
        End Set
    End Property
    Private m_SelectColor2 As System.Drawing.Color
    Public Property IconSize() As Integer
        Get
            Return m_IconSize
        End Get
        Set(ByVal Value As Integer)
            m_IconSize = Value
        End Set
    End Property
    Private m_IconSize As Integer
    Public Property BitmapThumbnailMaxSize() As Integer
        Get
            Return m_BitmapThumbnailMaxSize
        End Get
        Set(ByVal Value As Integer)
            m_BitmapThumbnailMaxSize = Value
        End Set
    End Property
    Private m_BitmapThumbnailMaxSize As Integer
#End Region
#Region "グリッド"
    Public Property GridVisible() As Boolean
        Get
            Return m_GridVisible
        End Get
        Set(ByVal Value As Boolean)
            m_GridVisible = Value
        End Set
    End Property
    Private m_GridVisible As Boolean
    Public Property GridColor() As System.Drawing.Color
        Get
            Return m_GridColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_GridColor = Value
        End Set
    End Property
    Private m_GridColor As System.Drawing.Color
#End Region
#Region "キャプション"
    ''' <summary>
    ''' Dispose releases whichever Font this property holds at that moment and then sets it to
    ''' Nothing. The same applies to the other four font properties.
    ''' </summary>
    Public Property CaptionFont() As System.Drawing.Font
        Get
            Return m_CaptionFont
        End Get
        Set(ByVal Value As System.Drawing.Font)
            m_CaptionFont = Value
        End Set
    End Property
    Private m_CaptionFont As System.Drawing.Font
    Public Property CaptionBackColor() As System.Drawing.Color
        Get
            Return m_CaptionBackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_CaptionBackColor = Value
        End Set
    End Property
    Private m_CaptionBackColor As System.Drawing.Color
    Public Property CaptionForeColor() As System.Drawing.Color
        Get
            Return m_CaptionForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_CaptionForeColor = Value
        End Set
    End Property
    Private m_CaptionForeColor As System.Drawing.Color
    Public Property CaptionOffsetY() As Integer
        Get
            Return m_CaptionOffsetY
        End Get
        Set(ByVal Value As Integer)
            m_CaptionOffsetY = Value
        End Set
    End Property
    Private m_CaptionOffsetY As Integer
    Public Property CaptionDefaultType() As CaptionKind
        Get
            Return m_CaptionDefaultType
        End Get
        Set(ByVal Value As CaptionKind)
            m_CaptionDefaultType = Value
        End Set
    End Property
    Private m_CaptionDefaultType As CaptionKind
#End Region
#Region "テキストチップ"
    Public Property TextChipDefaultFont() As System.Drawing.Font
        Get
            Return m_TextChipDefaultFont
        End Get
        Set(ByVal Value As System.Drawing.Font)
            m_TextChipDefaultFont = Value
        End Set
    End Property
    Private m_TextChipDefaultFont As System.Drawing.Font
    Public Property TextChipDefaultForeColor() As System.Drawing.Color
        Get
            Return m_TextChipDefaultForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_TextChipDefaultForeColor = Value
        End Set
    End Property
    Private m_TextChipDefaultForeColor As System.Drawing.Color
    Public Property TextChipDefaultBackColor() As System.Drawing.Color
        Get
            Return m_TextChipDefaultBackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_TextChipDefaultBackColor = Value
        End Set
    End Property
    Private m_TextChipDefaultBackColor As System.Drawing.Color
    Public Property TextChipDefaultCreate() As Boolean
        Get
            Return m_TextChipDefaultCreate
        End Get
        Set(ByVal Value As Boolean)
            m_TextChipDefaultCreate = Value
        End Set
    End Property
    Private m_TextChipDefaultCreate As Boolean
    Public Property TextChipDefaultCreateDirection() As CreateDirection
        Get
            Return m_TextChipDefaultCreateDirection
        End Get
        Set(ByVal Value As CreateDirection)
            m_TextChipDefaultCreateDirection = Value
        End Set
    End Property
    Private m_TextChipDefaultCreateDirection As CreateDirection
    Public Property TextChipDefaultCreateTextType() As CaptionKind
        Get
            Return m_TextChipDefaultCreateTextType
        End Get
        Set(ByVal Value As CaptionKind)
            m_TextChipDefaultCreateTextType = Value
        End Set
    End Property
    Private m_TextChipDefaultCreateTextType As CaptionKind
    ''' <summary>
    ''' Size is a structure, so the getter returns a copy. To change the setting, assign a whole new
    ''' Size rather than altering Width or Height on the returned value.
    ''' </summary>
    Public Property TextChipDefaultCreateSize() As System.Drawing.Size
        Get
            Return m_TextChipDefaultCreateSize
        End Get
        Set(ByVal Value As System.Drawing.Size)
            m_TextChipDefaultCreateSize = Value
        End Set
    End Property
    Private m_TextChipDefaultCreateSize As System.Drawing.Size
    Public Property TextChipDefaultCreateAlign() As TextOverlay.AnchorPosition
        Get
            Return m_TextChipDefaultCreateAlign
        End Get
        Set(ByVal Value As TextOverlay.AnchorPosition)
            m_TextChipDefaultCreateAlign = Value
        End Set
    End Property
    Private m_TextChipDefaultCreateAlign As TextOverlay.AnchorPosition
#End Region
#Region "ゲートチップ"
    Public Property GateChipDefaultColor() As System.Drawing.Color
        Get
            Return m_GateChipDefaultColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_GateChipDefaultColor = Value
        End Set
    End Property
    Private m_GateChipDefaultColor As System.Drawing.Color
    Public Property GateChipDefaultFigure() As GateFigure
        Get
            Return m_GateChipDefaultFigure
        End Get
        Set(ByVal Value As GateFigure)
            m_GateChipDefaultFigure = Value
        End Set
    End Property
    Private m_GateChipDefaultFigure As GateFigure
#End Region
#Region "タイトル"
    Public Property TitleVisible() As Boolean
        Get
            Return m_TitleVisible
        End Get
        Set(ByVal Value As Boolean)
            m_TitleVisible = Value
        End Set
    End Property
    Private m_TitleVisible As Boolean
    Public Property TitleFont() As System.Drawing.Font
        Get
            Return m_TitleFont
        End Get
        Set(ByVal Value As System.Drawing.Font)
            m_TitleFont = Value
        End Set
    End Property
    Private m_TitleFont As System.Drawing.Font
    Public Property TitleForeColor() As System.Drawing.Color
        Get
            Return m_TitleForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_TitleForeColor = Value
        End Set
    End Property
    Private m_TitleForeColor As System.Drawing.Color
    Public Property TitleDirection() As TitlePlacement
        Get
            Return m_TitleDirection
        End Get
        Set(ByVal Value As TitlePlacement)
            m_TitleDirection = Value
        End Set
    End Property
    Private m_TitleDirection As TitlePlacement
#End Region
#Region "ガイダンス"
    Public Property TenkeyOddColor() As System.Drawing.Color
        Get
            Return m_TenkeyOddColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_TenkeyOddColor = Value
        End Set
    End Property
    Private m_TenkeyOddColor As System.Drawing.Color
    Public Property TenkeyEvenColor() As System.Drawing.Color
        Get
            Return m_TenkeyEvenColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_TenkeyEvenColor = Value
        End Set
    End Property
    Private m_TenkeyEvenColor As System.Drawing.Color
    ''' <summary>
    ''' テンキーの描画方法を取得または設定する
    ''' </summary>
    ''' <value>テンキーの描画方法</value>
    ''' <returns>テンキーの描画方法</returns>
    ''' <remarks></remarks>
    Public Property TenkeyGuidanceType() As ShortcutLabel.HintState
        Get
            Return m_TenkeyGuidanceType
        End Get
        Set(ByVal Value As ShortcutLabel.HintState)
            m_TenkeyGuidanceType = Value
        End Set
    End Property
    Private m_TenkeyGuidanceType As ShortcutLabel.HintState
    Public Property TenkeyFont() As System.Drawing.Font
        Get
            Return m_TenkeyFont
        End Get
        Set(ByVal Value As System.Drawing.Font)
            m_TenkeyFont = Value
        End Set
    End Property
    Private m_TenkeyFont As System.Drawing.Font
#End Region
#Region "中心点ガイド"
    ''' <summary>
    ''' 中心点ガイドの表示非表示を取得または設定する
    ''' </summary>
    ''' <value>中心点ガイドの表示非表示</value>
    ''' <returns>中心点ガイドの表示非表示</returns>
    ''' <remarks></remarks>
    Public Property CenterGuideVisible() As Boolean
        Get
            Return m_CenterGuideVisible
        End Get
        Set(ByVal Value As Boolean)
            m_CenterGuideVisible = Value
        End Set
    End Property
    Private m_CenterGuideVisible As Boolean
    Public Property CenterGuideColor() As System.Drawing.Color
        Get
            Return m_CenterGuideColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_CenterGuideColor = Value
        End Set
    End Property
    Private m_CenterGuideColor As System.Drawing.Color
#End Region
#Region "レーダー"
    Public Property RadarVisible() As Boolean
        Get
            Return m_RadarVisible
        End Get
        Set(ByVal Value As Boolean)
            m_RadarVisible = Value
        End Set
    End Property
    Private m_RadarVisible As Boolean
    Public Property RadarBlipColor() As System.Drawing.Color
        Get
            Return m_RadarBlipColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_RadarBlipColor = Value
        End Set
    End Property
    Private m_RadarBlipColor As System.Drawing.Color
    Public Property RadarBackColor() As System.Drawing.Color
        Get
            Return m_RadarBackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_RadarBackColor = Value
        End Set
    End Property
    Private m_RadarBackColor As System.Drawing.Color
    Public Property RadarVisibleAreaColor() As System.Drawing.Color
        Get
            Return m_RadarVisibleAreaColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_RadarVisibleAreaColor = Value
        End Set
    End Property
    Private m_RadarVisibleAreaColor As System.Drawing.Color
    Public Property RadarPosition() As RadarAnchor
        Get
            Return m_RadarPosition
        End Get
        Set(ByVal Value As RadarAnchor)
            m_RadarPosition = Value
        End Set
    End Property
    Private m_RadarPosition As RadarAnchor
    Public Property RadarWidth() As Integer
        Get
            Return m_RadarWidth
        End Get
        Set(ByVal Value As Integer)
            m_RadarWidth = Value
        End Set
    End Property
    Private m_RadarWidth As Integer
#End Region
#Region "座標ガイド"

    Public Property GuidanceVisible() As Boolean
        Get
            Return m_GuidanceVisible
        End Get
        Set(ByVal Value As Boolean)
            m_GuidanceVisible = Value
        End Set
    End Property
    Private m_GuidanceVisible As Boolean


    Public Property GuidanceFont() As System.Drawing.Font
        Get
            Return m_GuidanceFont
        End Get
        Set(ByVal Value As System.Drawing.Font)
            m_GuidanceFont = Value
        End Set
    End Property
    Private m_GuidanceFont As System.Drawing.Font

    Public Property GuidanceDirection() As GuidancePlacement
        Get
            Return m_GuidanceDirection
        End Get
        Set(ByVal Value As GuidancePlacement)
            m_GuidanceDirection = Value
        End Set
    End Property
    Private m_GuidanceDirection As GuidancePlacement
    Public Property GuidanceForeColor() As System.Drawing.Color
        Get
            Return m_GuidanceForeColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_GuidanceForeColor = Value
        End Set
    End Property
    Private m_GuidanceForeColor As System.Drawing.Color
    Public Property GuidanceBackColor() As System.Drawing.Color
        Get
            Return m_GuidanceBackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            m_GuidanceBackColor = Value
        End Set
    End Property
    Private m_GuidanceBackColor As System.Drawing.Color
#End Region
#End Region
#Region "その他"
    ''' <summary>
    ''' ApplyDefaults never resets this value, and CopyFrom does not copy it. It comes only from the
    ''' file, the constructor's None preset, or a direct assignment.
    ''' </summary>
    Public Property DebugStatus() As DebugLevel
        Get
            Return m_DebugStatus
        End Get
        Set(ByVal Value As DebugLevel)
            m_DebugStatus = Value
        End Set
    End Property
    Private m_DebugStatus As DebugLevel
    ''' <summary>
    ''' Created in the constructor with three entries, .exe, .lnk and .url, each key equal to its
    ''' value. It is never saved or loaded, so changes last only for this instance, and Clone shares
    ''' the same dictionary. The default comparer is case-sensitive, so ".EXE" does not match
    ''' ".exe".
    ''' </summary>
    Public Property LinkExtensions() As Dictionary(Of String, String)
        Get
            Return m_LinkExtensions
        End Get
        Set(ByVal Value As Dictionary(Of String, String))
            m_LinkExtensions = Value
        End Set
    End Property
    Private m_LinkExtensions As Dictionary(Of String, String)
#End Region
#End Region
#Region "アイコン"
#Region "メイン"

    ''' <summary>
    ''' All eight icon properties start as Nothing. Any Bitmap assigned to one becomes owned by this
    ''' instance, because Dispose disposes it and clears the reference.
    ''' </summary>
    Public Property BlankIcon() As System.Drawing.Bitmap
        Get
            Return m_BlankIcon
        End Get
        Set(ByVal Value As System.Drawing.Bitmap)
            m_BlankIcon = Value
        End Set
    End Property
    Private m_BlankIcon As System.Drawing.Bitmap

    Public Property FolderIcon() As System.Drawing.Bitmap
        Get
            Return m_FolderIcon
        End Get
        Set(ByVal Value As System.Drawing.Bitmap)
            m_FolderIcon = Value
        End Set
    End Property
    Private m_FolderIcon As System.Drawing.Bitmap

    Public Property FileIcon() As System.Drawing.Bitmap
        Get
            Return m_FileIcon
        End Get
        Set(ByVal Value As System.Drawing.Bitmap)
            m_FileIcon = Value
        End Set
    End Property
    Private m_FileIcon As System.Drawing.Bitmap

    Public Property ExtendIcon() As System.Drawing.Bitmap
        Get
            Return m_ExtendIcon
        End Get
        Set(ByVal Value As System.Drawing.Bitmap)
            m_ExtendIcon = Value
        End Set
    End Property
    Private m_ExtendIcon As System.Drawing.Bitmap

    Public Property ExplorerIcon() As System.Drawing.Bitmap
        Get
            Return m_ExplorerIcon
        End Get
        Set(ByVal Value As System.Drawing.Bitmap)
            m_ExplorerIcon = Value
        End Set
    End Property
    Private m_ExplorerIcon As System.Drawing.Bitmap

    Public Property BackwardIcon() As System.Drawing.Bitmap
        Get
            Return m_BackwardIcon
        End Get
        Set(ByVal Value As System.Drawing.Bitmap)
            m_BackwardIcon = Value
        End Set
    End Property
    Private m_BackwardIcon As System.Drawing.Bitmap

    Public Property ContextIcon() As System.Drawing.Bitmap
        Get
            Return m_ContextIcon
        End Get
        Set(ByVal Value As System.Drawing.Bitmap)
            m_ContextIcon = Value
        End Set
    End Property
    Private m_ContextIcon As System.Drawing.Bitmap

    Public Property VanishIcon() As System.Drawing.Bitmap
        Get
            Return m_VanishIcon
        End Get
        Set(ByVal Value As System.Drawing.Bitmap)
            m_VanishIcon = Value
        End Set
    End Property
    Private m_VanishIcon As System.Drawing.Bitmap

#Region "アイコン一覧"
    ''' <summary>
    ''' Created empty in the constructor. Dispose disposes every Bitmap stored here, then clears and
    ''' drops the dictionary, so no cached bitmap should be used after the settings are disposed.
    ''' </summary>
    Public Property ThumbnailCache() As System.Collections.Generic.Dictionary(Of String, System.Drawing.Bitmap)
        Get
            Return m_ThumbnailCache
        End Get
        Set(ByVal Value As System.Collections.Generic.Dictionary(Of String, System.Drawing.Bitmap))
            m_ThumbnailCache = Value
        End Set
    End Property
    Private m_ThumbnailCache As System.Collections.Generic.Dictionary(Of String, System.Drawing.Bitmap)
#End Region

#End Region
#End Region
#Region "チュートリアル"
    ''' <summary>
    ''' False after construction unless no settings file was found. It is not written by BuildXml,
    ''' so once a save has created the file, the next start finds it and ShowTutorial stays False.
    ''' </summary>
    Public Property ShowTutorial() As Boolean
        Get
            Return m_ShowTutorial
        End Get
        Set(ByVal Value As Boolean)
            m_ShowTutorial = Value
        End Set
    End Property
    Private m_ShowTutorial As Boolean
#End Region
#Region "列挙型"
    ''' <summary>
    ''' Stored by numeric value, and the default RightAbove is stored as 1.
    ''' </summary>
    Public Enum CreateDirection
        Inner = 0
        RightAbove = 1
        Above = 2
        LeftAbove = 3
    End Enum
    ''' <summary>
    ''' Like the other placement enums below, its members go to the file as numbers. Inserting or
    ''' reordering members changes how existing files are read. The default BottomRight is stored as
    ''' 3.
    ''' </summary>
    Public Enum TitlePlacement
        TopLeft = 0
        TopCenter = 1
        TopRight = 2
        BottomRight = 3
        BottomCenter = 4
        BottomLeft = 5
    End Enum
    ''' <summary>
    ''' The default, LeftTop, is stored as 0.
    ''' </summary>
    Public Enum GuidancePlacement
        LeftTop = 0
        RightTop = 1
        RightCenter = 2
        RightBottom = 3
        LeftBottom = 4
        LeftCenter = 5
    End Enum
    ''' <summary>
    ''' The members run clockwise from TopLeft (0) to MiddleLeft (7). The default BottomLeft is
    ''' stored as 6.
    ''' </summary>
    Public Enum RadarAnchor
        TopLeft = 0
        TopCenter = 1
        TopRight = 2
        MiddleRight = 3
        BottomRight = 4
        BottomCenter = 5
        BottomLeft = 6
        MiddleLeft = 7
    End Enum
    ''' <summary>
    ''' The member values are written to the file as is: the default Polygon6 is 3, and Circle is 7.
    ''' </summary>
    Public Enum GateFigure
        Polygon3 = 0
        Polygon4 = 1
        Polygon5 = 2
        Polygon6 = 3
        Polygon8 = 4
        Polygon10 = 5
        Polygon12 = 6
        Circle = 7
    End Enum
    Public Enum ShapeKind
        XButton1 = 0
        XButton2 = 1
        MiddleButton = 2
        AltDouble = 3
        CtrlDouble = 4
        InsertDouble = 5
        NumLockDouble = 6
        Pause = 7
        PauseDouble = 8
        ScrollLockDouble = 9
        ShiftDouble = 10
        WheelUpDownUp = 11
        WheelDownUpDown = 12
    End Enum
    Public Enum SizeLevel
        Small = 0
        Medium = 1
        Large = 2
    End Enum
#End Region

    ''' <summary>
    ''' Prepares the collections, fixes the settings path and then loads, so every new instance
    ''' reads the file and may show a message box. The tutorial and default fallbacks come after the
    ''' load, so they overwrite whatever a failed load left behind.
    ''' </summary>
    Public Sub New()
        ' These presets match what ApplyGeneralDefaults assigns. A successful load and either
        ' fallback both assign them again, so the values set here never last beyond construction.
        Me.ExtendFolderLayer = True
        Me.KeepLastLayer = False
        ' debugstatus is the last value ReadFromXml reads, so a failed load always leaves
        ' DebugStatus at this None value. ApplyDefaults does not reset it either.
        Me.DebugStatus = DebugLevel.None
        Me.ShowTutorial = False

        ThumbnailCache = New System.Collections.Generic.Dictionary(Of String, System.Drawing.Bitmap)

        Me.LinkExtensions = New System.Collections.Generic.Dictionary(Of String, String)
        Me.LinkExtensions.Add(".exe", ".exe")
        Me.LinkExtensions.Add(".lnk", ".lnk")
        Me.LinkExtensions.Add(".url", ".url")

        ' The path combines the current user's roaming application-data folder with a fixed
        ' subfolder and file name. It must be set before LoadFromFile runs, because that method
        ' reads it.
        m_SettingFilePath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Prospector\setting.xml"

        Dim l_ret As LoadResult = Me.LoadFromFile()

        ' Success needs no branch, because the properties already hold the loaded values.
        Select Case l_ret
            Case LoadResult.LoadError
                Me.ApplyDefaults()
            Case LoadResult.FileNotFound
                ' On a first run the tutorial is switched on and LayerSetFile is pointed at a
                ' relative tutorial path before defaults are applied. ApplyDefaults leaves
                ' LayerSetFile alone, so this assignment survives.
                Me.ShowTutorial = True
                Me.LayerSetFile = "Tutorial\FirstTutorial.lys"
                Me.ApplyDefaults()
        End Select

    End Sub

    ''' <summary>
    ''' Releases the five font properties, the eight icon bitmaps and every cached thumbnail,
    ''' setting each reference to Nothing. A second call finds them all Nothing and does nothing.
    ''' Clone and the copy methods share these objects by reference, so disposing one instance also
    ''' disposes fonts or bitmaps another instance still uses.
    ''' </summary>
    Public Sub Dispose() Implements System.IDisposable.Dispose
        If Me.CaptionFont IsNot Nothing Then
            Me.CaptionFont.Dispose()
            Me.CaptionFont = Nothing
        End If
        If Me.TextChipDefaultFont IsNot Nothing Then
            Me.TextChipDefaultFont.Dispose()
            Me.TextChipDefaultFont = Nothing
        End If
        If Me.TitleFont IsNot Nothing Then
            Me.TitleFont.Dispose()
            Me.TitleFont = Nothing
        End If
        If Me.TenkeyFont IsNot Nothing Then
            Me.TenkeyFont.Dispose()
            Me.TenkeyFont = Nothing
        End If
        If Me.GuidanceFont IsNot Nothing Then
            Me.GuidanceFont.Dispose()
            Me.GuidanceFont = Nothing
        End If

        If Me.BlankIcon IsNot Nothing Then
            Me.BlankIcon.Dispose()
            Me.BlankIcon = Nothing
        End If
        If Me.FolderIcon IsNot Nothing Then
            Me.FolderIcon.Dispose()
            Me.FolderIcon = Nothing
        End If
        If Me.FileIcon IsNot Nothing Then
            Me.FileIcon.Dispose()
            Me.FileIcon = Nothing
        End If
        If Me.ExtendIcon IsNot Nothing Then
            Me.ExtendIcon.Dispose()
            Me.ExtendIcon = Nothing
        End If
        If Me.ExplorerIcon IsNot Nothing Then
            Me.ExplorerIcon.Dispose()
            Me.ExplorerIcon = Nothing
        End If
        If Me.BackwardIcon IsNot Nothing Then
            Me.BackwardIcon.Dispose()
            Me.BackwardIcon = Nothing
        End If
        If Me.ContextIcon IsNot Nothing Then
            Me.ContextIcon.Dispose()
            Me.ContextIcon = Nothing
        End If
        If Me.VanishIcon IsNot Nothing Then
            Me.VanishIcon.Dispose()
            Me.VanishIcon = Nothing
        End If
        If Me.ThumbnailCache IsNot Nothing Then
            ' Each cache value is disposed without a Nothing check, so every entry must hold a
            ' Bitmap. The dictionary is cleared only after the loop, because clearing it during
            ' enumeration would throw InvalidOperationException.
            For Each l_buffer As System.Drawing.Bitmap In Me.ThumbnailCache.Values
                l_buffer.Dispose()
                l_buffer = Nothing
            Next
            Me.ThumbnailCache.Clear()
            Me.ThumbnailCache = Nothing
        End If
    End Sub

End Class
